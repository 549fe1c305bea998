''' <summary>
''' Holds seven shared string-to-integer dictionaries; they are declared without initializers, so
''' each stays Nothing until it is assigned and must be created before any lookup.
''' </summary>
Friend Class LookupTables
    Friend Shared Codes As System.Collections.Generic.Dictionary(Of String, Integer)
    Friend Shared Tokens As System.Collections.Generic.Dictionary(Of String, Integer)
    Friend Shared Weights As System.Collections.Generic.Dictionary(Of String, Integer)
    Friend Shared Indices As System.Collections.Generic.Dictionary(Of String, Integer)
    Friend Shared Offsets As System.Collections.Generic.Dictionary(Of String, Integer)
    Friend Shared Lengths As System.Collections.Generic.Dictionary(Of String, Integer)
    Friend Shared Flags As System.Collections.Generic.Dictionary(Of String, Integer)
End Class
