' Windows Forms under Mono is not safe on several threads at once: the test classes run one after another
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
