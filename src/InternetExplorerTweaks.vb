Imports Interfaces
Imports Microsoft.Win32

''' <summary>
''' Internet Explorer's phishing filter, as it keeps its state for the current user: the value Enabled of its key is
''' 0 when the filter is off, 1 when it checks a website on request, 2 when it checks every website by itself
''' </summary>
Namespace InternetExplorerTweaks

    Friend Module PhishingFilter

        Private Const KeyName As String = "HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\PhishingFilter"

        Public Property Mode() As Integer
            Get
                Return CInt(If(Registry.GetValue(KeyName, "Enabled", 1), 1))
            End Get
            Set(ByVal value As Integer)
                Registry.SetValue(KeyName, "Enabled", value, RegistryValueKind.DWord)
            End Set
        End Property

    End Module

    ''' <summary>
    ''' On: the filter is off. Off again: it checks a website on request
    ''' </summary>
    Public Class PhishingFilterSettings
        Implements IBooleanTweaker

        Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
            Get
                Return "Turn off the phishing filter"
            End Get
        End Property

        Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
            Get
                Return Nothing
            End Get
        End Property

        Public Property Value() As Boolean Implements IBooleanTweaker.Value
            Get
                Return PhishingFilter.Mode = 0
            End Get
            Set(ByVal value As Boolean)
                PhishingFilter.Mode = If(value, 0, 1)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' On: the filter checks every website by itself. Off: only on request
    ''' </summary>
    Public Class AutomateSiteCheck
        Implements IBooleanTweaker

        Public ReadOnly Property Name() As String Implements IBooleanTweaker.Name
            Get
                Return "Check websites automatically"
            End Get
        End Property

        Public ReadOnly Property Description() As String Implements IBooleanTweaker.Description
            Get
                Return Nothing
            End Get
        End Property

        Public Property Value() As Boolean Implements IBooleanTweaker.Value
            Get
                Return PhishingFilter.Mode = 2
            End Get
            Set(ByVal value As Boolean)
                PhishingFilter.Mode = If(value, 2, 1)
            End Set
        End Property

    End Class

End Namespace
