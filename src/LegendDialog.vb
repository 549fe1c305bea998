Imports Localizator

Partial Public Class LegendDialog
    Inherits DialogBase
#Region ""
    Public Sub New()
        InitializeComponent()
        OkButton.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Retranslate()
    End Sub

    Private Sub Retranslate()
        FirstCategoryLabel.Text = [Shared].Translate("", 1253)
        SecondCategoryLabel.Text = [Shared].Translate("", 1254)
        ThirdCategoryLabel.Text = [Shared].Translate("", 1255)
        FourthCategoryLabel.Text = [Shared].Translate("", 1256)
        FifthCategoryLabel.Text = [Shared].Translate("", 1257)
        SeventhCategoryLabel.Text = [Shared].Translate("", 1258)
        SixthCategoryLabel.Text = [Shared].Translate("", 1259)

        OkButton.Text = [Shared].Translate("", 1011)
        Text = [Shared].Translate("", 1260)
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub LegendPanel_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim canvas As Graphics = e.Graphics

        DrawLegendSwatch(canvas, FirstCategoryLabel, Category.First)
        DrawLegendSwatch(canvas, SeventhCategoryLabel, Category.Seventh)
        DrawLegendSwatch(canvas, SecondCategoryLabel, Category.Second)
        DrawLegendSwatch(canvas, ThirdCategoryLabel, Category.Third)
        DrawLegendSwatch(canvas, FourthCategoryLabel, Category.Fourth)
        DrawLegendSwatch(canvas, FifthCategoryLabel, Category.Fifth)
        DrawLegendSwatch(canvas, SixthCategoryLabel, Category.Sixth)
    End Sub

    Private Shared Sub DrawLegendSwatch(ByVal canvas As System.Drawing.Graphics, ByVal label As System.Windows.Forms.Label, ByVal kind As Category)
        Dim outline As Pen = New Pen(Color.Black)
        Dim fill As Brush = New Pen(ColorMapper.ToColor(kind)).Brush

        canvas.FillRectangle(fill, label.Location.X - 30, label.Location.Y + 3, 20, 10)
        canvas.DrawRectangle(outline, label.Location.X - 30, label.Location.Y + 3, 20, 10)
    End Sub
#End Region
End Class
