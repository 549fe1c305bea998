' Exposes a single on/off option through IBooleanTweaker and keeps its state in SettingsStore
' under one fixed key, with the label taken from the translation table. The interface members are
' implemented as Private, so callers reach Name, Description and Value only through an
' IBooleanTweaker reference, and every read or write goes straight to the store without caching.
Imports Interfaces
Imports Localizator

Public Class RegistryBooleanTweak
    Implements IBooleanTweaker

    REM ==========================================================================================================
    Private keyName As String = "ActiveErrorsMonitor"

    REM ==========================================================================================================
    Private ReadOnly Property Name() As String Implements IBooleanTweaker.Name
        Get
            Return [Shared].Translate("RegistryMonitor", 1374)
        End Get
    End Property

    REM ==========================================================================================================
    Private ReadOnly Property Description() As String Implements IBooleanTweaker.Description
        Get
            ' No description is supplied, so IBooleanTweaker consumers must cope with a Nothing
            ' Description.
            Return Nothing
        End Get
    End Property

    REM ==========================================================================================================
    Private Property Value() As Boolean Implements IBooleanTweaker.Value
        Get
            Return SettingsStore.GetValue(Of Boolean)(keyName, False)
        End Get
        Set(ByVal value As Boolean)
            SettingsStore.SetValue(Of Boolean)(keyName, value)
        End Set
    End Property

    REM ==========================================================================================================
    Public Sub New()
    End Sub
End Class
