' Shows a read-only summary of an item's properties. The constructor copies chosen entries of the
' details list into a two-column table bound to the grid, then sets the icon and heading label and
' localizes the captions. RefreshTexts can be run again to re-translate the button, the window
' title and the second column.
Partial Public Class InfoDialog
    Inherits DialogBase
    Dim itemName As String
    Public Sub New(ByVal details As List(Of String), ByVal Icon As Image, ByVal Name As String)
        MyBase.New()
        itemName = Name
        InitializeComponent()
        Dim ts As New Data.DataTable("psstring")

        ts.Columns.Add("c1", GetType(String))
        ' This column name must equal gridColumn2.FieldName, set by the same translation in
        ' RefreshTexts, or the grid column shows no values.
        ts.Columns.Add(Localizator.[Shared].Translate("gridColumn2", 1223), GetType(String))
        ' Rows read fixed indexes up to 12, so details needs at least 13 entries or an
        ' ArgumentOutOfRangeException is thrown.
        ts.Rows.Add(Localizator.[Shared].Translate("Продукт:", 1224), details(4))
        ts.Rows.Add(Localizator.[Shared].Translate("Версия:", 1225), details(8))
        ts.Rows.Add(Localizator.[Shared].Translate("Дата компиляции:", 1226), details(3))
        ts.Rows.Add(Localizator.[Shared].Translate("Описание:", 1227), details(7))
        ts.Rows.Add(Localizator.[Shared].Translate("Производитель:", 1228), details(6))
        ts.Rows.Add(Localizator.[Shared].Translate("Торговая марка:", 1229), details(10))
        ts.Rows.Add(Localizator.[Shared].Translate("Название продукта:", 1230), details(4))
        ts.Rows.Add(Localizator.[Shared].Translate("Версия продукта:", 1231), details(5))
        ts.Rows.Add(Localizator.[Shared].Translate("Copyright:", 1232), details(9))
        ts.Rows.Add(Localizator.[Shared].Translate("Авторское право:", 1233), details(9))
        ts.Rows.Add(Localizator.[Shared].Translate("Исходное имя файла:", 1234), details(1))
        ts.Rows.Add(Localizator.[Shared].Translate("Пользовательские комментарии:", 1235), details(12))

        Me.gridControl1.DataSource = ts

        Me.pbIcon.BackgroundImage = Icon
        Me.label1.Text = details(0)
        ' Runs last so translated captions replace the designer defaults.
        RefreshTexts()
    End Sub

    Public Sub RefreshTexts()
        Me.btnOK.Text = Localizator.[Shared].Translate("OK", 1011)
        Me.gridColumn2.Caption = Localizator.[Shared].Translate("gridColumn2", 1223)
        Me.gridColumn2.FieldName = Localizator.[Shared].Translate("gridColumn2", 1223)
        Me.gridColumn2.Name = Localizator.[Shared].Translate("gridColumn2", 1223)
        Me.Text = Localizator.[Shared].Translate("Информация о системе", 1236)
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
