''' <summary>
''' Plain integer enumerations for categories, processing phases, options and modes; only Options is
''' marked as flags.
''' </summary>
Public Enum Category As Integer
    First = 0
    Second = 1
    Third = 2
    Fourth = 3
    Fifth = 4
    Sixth = 5
    Seventh = 6
    Eighth = 7
End Enum

Public Enum Phase As Integer
    Initial = 0
    Loading = 1
    Ready = 2
    Running = 3
    Finished = 4
End Enum

<System.Flags()> Public Enum Options As Integer
    None = 0
    Option1 = 1
    Option2 = 2
    ''' <summary>
    ''' Values run in sequence rather than by powers of two, so Option3 holds the same bits as
    ''' Option1 Or Option2.
    ''' </summary>
    Option3 = 3
    Option4 = 4
    Option5 = 5
    Option6 = 6
    Option7 = 7
    Option8 = 8
    Option9 = 9
    Option10 = 10
    Option11 = 11
    Option12 = 12
    Option13 = 13
    Option14 = 14
    Option15 = 15
End Enum

Public Enum Mode As Integer
    Alpha = 0
    Beta = 1
    Gamma = 2
    Delta = 3
End Enum
