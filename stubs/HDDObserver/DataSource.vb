' Stand-in for the HDDObserver measurement source: the S.M.A.R.T. attributes of the disks as measurements with a
' unit, one reading (cycle) per disk, taken from a SmartReader. Readers hold the lock Smart while they read.
' The stand-in's table never changes, so it takes no later readings and UpdateCompleted is not raised.
Namespace HDDObserver.Implementation

    Public Enum MeasurementStatus
        Count
        Temperature
        Percent
        Sectors
        Hours
        Minutes
        Seconds
        Days
        Bytes
        Errors
        Speed
        Ratio
    End Enum

    ''' <summary>
    ''' One attribute of a reading, with the unit that its ID stands for
    ''' </summary>
    Public Class Measurement
        Private ReadOnly _info As DetailedSmartInfo

        Public Sub New(ByVal info As DetailedSmartInfo)
            _info = info
        End Sub

        Public Function GetName() As String
            Return _info.Name
        End Function

        Public Function GetValue() As Integer
            Return _info.Value
        End Function

        Public Function GetWorst() As Integer
            Return _info.WorstValue
        End Function

        Public Function GetThreshold() As Integer
            Return _info.Threshold
        End Function

        Public Function GetStatus() As MeasurementStatus
            Select Case _info.ID
                Case 190, 194, 231
                    Return MeasurementStatus.Temperature
                Case 5, 196, 197, 198
                    Return MeasurementStatus.Sectors
                Case 9, 240
                    Return MeasurementStatus.Hours
                Case 1, 7, 195, 199, 200
                    Return MeasurementStatus.Errors
                Case 202
                    Return MeasurementStatus.Percent
                Case Else
                    Return MeasurementStatus.Count
            End Select
        End Function
    End Class

    ''' <summary>
    ''' One reading of a disk's attributes
    ''' </summary>
    Public Class Cycle
        Private ReadOnly _attributes As Measurement()

        Friend Sub New(ByVal attributes As Measurement())
            _attributes = attributes
        End Sub

        Public Function Attributes() As Measurement()
            Return _attributes
        End Function
    End Class

    Public Class DataSource
        Public ReadOnly Smart As New Object()
        Private ReadOnly _reader As SmartReader

        Public Event UpdateCompleted As EventHandler

        Public Sub New(ByVal reader As SmartReader)
            _reader = reader
        End Sub

        ' The reading of a disk (by its number).
        Public Function Cycles(ByVal disk As Integer) As Cycle
            Return New Cycle(_reader.GetAttributes(disk).Select(Function(a) New Measurement(a)).ToArray())
        End Function

        Public Sub AddUpdateCompletedHandler(ByVal handler As EventHandler)
            AddHandler UpdateCompleted, handler
        End Sub
    End Class

End Namespace
