' Stacks a list of controls vertically in pnlPage and splits them into pages that fit
' AvailableHeight, with first/previous/next/last links and an "n/m" label. AddItems replaces the
' list and clamps the page index. Setting PageIndex re-renders through UpdatePage, which places
' the current page's controls and then calls SelectPage to refresh the links. Page boundaries are
' never stored: FirstIndexOfPage recomputes them from control heights on each call, and PageCount
' calls it once per page. Changing LeftOffset, Spacing, HeaderOffset or FooterOffset takes effect
' only on the next AddItems or PageIndex change.
Partial Public Class PagedListControl : Inherits UserControl

    Private _footerOffset As Int32
#Region "Properties"

    'Marginli veya Marginsiz bir göz verici görsel arabirim tasarımı sağlayan bir sistem kullanılıyor. Ayarlanacak Pozisyon değerini LeftOffset property'si sağlar.

    Private _leftOffset As Int32

    Property LeftOffset As Int32
        Get
            Return _leftOffset
        End Get
        Set(value As Int32)
            _leftOffset = value
        End Set
    End Property


#End Region


#Region "Style Settings"

    Public ReadOnly Property AvailableHeight As Int32
        Get
            Return pnlPage.Height - _footerOffset - _headerOffset
        End Get
    End Property


    Private _headerOffset As Int32

    Public Property HeaderOffset As Int32
        Get
            Return _headerOffset
        End Get
        Set(value As Int32)
            _headerOffset = value
        End Set
    End Property


    Private _spacing As Int32
    Public Property Spacing As Int32
        Get
            Return _spacing
        End Get
        Set(value As Int32)
            _spacing = value
        End Set
    End Property
#End Region

    Private _pageIndex As Int32
    Public Property PageIndex As Int32
        Get
            Return _pageIndex
        End Get
        Set(value As Int32)
            _pageIndex = value
            UpdatePage()
        End Set
    End Property


    Public Property FooterOffset As Int32
        Get
            Return _footerOffset
        End Get
        Set(value As Int32)
            _footerOffset = value
        End Set
    End Property

    Dim ctrls As List(Of Control)
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ctrls = New List(Of Control)
        ' Add any initialization after the InitializeComponent() call.
        llMinFirst.LinkColor = AppTheme.LinkColor
        llPrev.LinkColor = AppTheme.LinkColor
        llNext.LinkColor = AppTheme.LinkColor
        llMaxLast.LinkColor = AppTheme.LinkColor
        RefreshText()
    End Sub

    Public Sub RefreshText()
        llMinFirst.Text = Localizator.[Shared].Translate(llMinFirst.Text, 1182)
        llPrev.Text = Localizator.[Shared].Translate(llPrev.Text, 1183)
        llNext.Text = Localizator.[Shared].Translate(llNext.Text, 1184)
        llMaxLast.Text = Localizator.[Shared].Translate(llMaxLast.Text, 1185)
        llPageNum.Text = Localizator.[Shared].Translate(llPageNum.Text, 1186)
    End Sub
#Region "External Comands"


    Public Sub AddItems(ParamArray inst As Control())
        'Gönderilen Kontrolleri arayüz üzerine sağlıklı ve eksiksiz koyabilmek için kod gereksinimlidir.

        SuspendLayout()
        'Yenilerinin eklenmesi için listenin temizlenmesi gerekmektedir
        ctrls.Clear()
        If inst.Length > 0 Then
            ctrls.AddRange(inst)
        End If
        ' Keeps the current page valid for the new list; Math.Max keeps 0 when the list is empty
        ' and PageCount is 0.
        If _pageIndex > PageCount() - 1 Then _pageIndex = Math.Max(PageCount() - 1, 0)
        UpdatePage()
        ResumeLayout()
    End Sub
#End Region

#Region "InternalEngine"

    Private Sub UpdatePage()
        SuspendLayout()
        pnlPage.Controls.Clear()
        Dim tmpY As Int32 = 0
        Dim startIndex As Int32 = FirstIndexOfPage(_pageIndex)
        ' For the last page this is ctrls.Count, so the loop stops at the end of the list.
        Dim stopIndex As Int32 = FirstIndexOfPage(_pageIndex + 1)

        For i As Int32 = startIndex To stopIndex - 1
            Dim c As Control = ctrls(i)
            ' Positions start at y = 0, so HeaderOffset only shrinks AvailableHeight here and does
            ' not shift the controls down.
            c.Location = New Point(_leftOffset, tmpY)
            tmpY += _spacing + c.Height
            pnlPage.Controls.Add(c)

        Next
        SelectPage()
        ResumeLayout()
    End Sub


    Private Sub SelectPage()
        Dim canGoBack As Boolean = _pageIndex > 0
        llMinFirst.Enabled = canGoBack
        llPrev.Enabled = canGoBack
        ' Forward is possible only while the next page starts before the end of the list.
        Dim canGoForward As Boolean = FirstIndexOfPage(_pageIndex + 1) < ctrls.Count
        llMaxLast.Enabled = canGoForward
        llNext.Enabled = canGoForward
        Dim maxpage As Int32 = PageCount()
        ' With no pages the label keeps its previous text.
        If maxpage > 0 Then
            llPageNum.Text = String.Format("{0}/{1}", _pageIndex + 1, maxpage)
        End If
        ' In the designer the links stay visible so they can be edited.
        If Not Me.DesignMode Then
            Dim showLinks As Boolean = maxpage > 1
            llPageNum.Visible = showLinks
            llMinFirst.Visible = showLinks
            llPrev.Visible = showLinks
            llNext.Visible = showLinks
            llMaxLast.Visible = showLinks
        End If

    End Sub
#End Region

#Region "Acquirer"

    ''' <summary>
    ''' Page 0 always starts at 0. For later pages, each control adds its height plus spacing, and
    ''' the control that pushes the total past AvailableHeight starts a new page. That control is
    ''' counted at its height alone. Example: AvailableHeight 100, five controls 40 high, spacing
    ''' 10: totals 50, 100, then 150 breaks, so page 1 starts at index 2. The total resets to 40,
    ''' then 90, then 140 breaks, so page 2 starts at 4. An unreached page returns ctrls.Count.
    ''' </summary>
    Private Function FirstIndexOfPage(pageIndex As Int32) As Int32


        If pageIndex <> 0 Then
            Dim pageY As Int32 = 0
            Dim pageIndice As Int32 = 0
            Dim pi As Int32 = 0
            For Each c As Control In ctrls
                pageY += c.Height + _spacing

                If pageY > AvailableHeight Then
                    pageY = c.Height
                    pageIndice += 1
                    If pageIndice = pageIndex Then
                        Return pi
                    End If
                End If
                pi += 1
            Next
            Return ctrls.Count
        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Counts pages until a start index equals ctrls.Count. For the example above the starts are 0,
    ''' 2, 4, then 5, which gives 3 pages. An empty list gives 0.
    ''' </summary>
    Public Function PageCount() As Int32
        Dim cnum As Int32 = 0

        While FirstIndexOfPage(cnum) <> ctrls.Count
            cnum += 1
        End While
        Return cnum
    End Function

#End Region


#Region "Events"
    Private Sub llMinFirst_MouseDown(sender As Object, e As MouseEventArgs) Handles llMinFirst.MouseDown
        PageIndex = 0
    End Sub

    Private Sub llPrev_MouseDown(sender As Object, e As MouseEventArgs) Handles llPrev.MouseDown
        ' The setter does not clamp, so Prev and Next rely on SelectPage disabling these links at
        ' either end.
        PageIndex = PageIndex - 1
    End Sub

    Private Sub llNext_MouseDown(sender As Object, e As MouseEventArgs) Handles llNext.MouseDown
        PageIndex = PageIndex + 1
    End Sub

    Private Sub llMaxLast_MouseDown(sender As Object, e As MouseEventArgs) Handles llMaxLast.MouseDown
        PageIndex = PageCount() - 1
    End Sub
#End Region

End Class
