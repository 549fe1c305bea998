' Fills a detail panel for one child record of a data source: header fields from the record
' itself, then up to four material slots. The constructor picks the record by index and copies its
' values into text controls. Init sets every caption through the shared translator, and
' CopyMaterialToForm enables and fills one slot's seven controls. Init runs both before and after
' the fields are filled.
Imports HardwareInfo
Imports DevExpress.Utils

''' <summary>
''' Панель фрагмента из ведомости деталей: материалы.
''' </summary>
Public Class DetailForm
    ''' <summary>
    ''' Precondition: index must be a valid position for source.Child, and the record's Materials
    ''' must not be Nothing, because Length is read on it directly.
    ''' </summary>
    Sub New(ByVal source As DataSource, ByVal index As Int32)

        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()

        ' Инициализация нашего класса
        Init()

        ' The index becomes the title's number: index 3 puts "3" at the {0} placeholder.
        Me.Title = String.Format("ÏÎÄÑ˲ÛÒÍÛÅ ÄÀÍÍÛÅ Ï. {0}", index)

        Dim it As ItemRecord = source.Child(index)

        tx_selection_number.Text = it.SelNumber
        ' The translated suffix is appended directly after the product name, with no separator
        ' added here.
        tx_product_name.Text = String.Concat(it.ProductName, Localizator.[Shared].Translate(" Óçåë Ñá", 1471))
        tx_product_nomination_code.Text = it.NominationCode
        tx_product_modification_name.Text = it.ModificationName
        tx_product_full_name.Text = it.ProductFullName
        tx_product_code.Text = it.ProductCode
        ' The two design parts are joined with one space: "A" and "B" give "A B".
        tx_design.Text = String.Format("{0} {1}", it.DesignSmall, it.DesignBig)

        ' Only the first four materials have slots. With two materials, slots 1 and 2 are filled
        ' and slots 3 and 4 keep their designer state. Any materials past the fourth are not
        ' shown.
        If it.Materials.Length > 0 Then
            CopyMaterialToForm(it.Materials(0), tx_material1_code, tx_material1_code_x, tx_material1_mark, tx_material1_full_name, tx_material1_brand_x, tx_material1_kind_code, tx_material1_form)
        End If
        If it.Materials.Length > 1 Then
            CopyMaterialToForm(it.Materials(1), tx_material2_code, tx_material2_code_x, tx_material2_mark, tx_material2_full_name, tx_material2_brand_x, tx_material2_kind_code, tx_material2_form)
        End If
        If it.Materials.Length > 2 Then
            CopyMaterialToForm(it.Materials(2), tx_material3_code, tx_material3_code_x, tx_material3_mark, tx_material3_full_name, tx_material3_brand_x, tx_material3_kind_code, tx_material3_form)
        End If
        If it.Materials.Length > 3 Then
            CopyMaterialToForm(it.Materials(3), tx_material4_code, tx_material4_code_x, tx_material4_mark, tx_material4_full_name, tx_material4_brand_x, tx_material4_kind_code, tx_material4_form)
        End If

        Init()
    End Sub

    ''' <summary>
    ''' Each caption passes its literal text and a numeric key to the shared translator. The same
    ''' literal can appear with different keys.
    ''' </summary>
    Private Sub Init()
        lb_design_product_mark.Text = Localizator.[Shared].Translate("Ìàðêà:", 1474)
        lb_design_product_full_name.Text = Localizator.[Shared].Translate("Ïîëíîå íàèìåí:", 1475)
        lb_design_product_code.Text = Localizator.[Shared].Translate("Êîä:", 1330)
        lb_design_product_name.Text = Localizator.[Shared].Translate("Íàçâàíèå:", 1476)
        lb_design_product_nomination_code.Text = Localizator.[Shared].Translate("Íîìåíêëàòóðà:", 1326)
        lb_design_product_modification_code_x.Text = Localizator.[Shared].Translate("Ìîäèôèêàöèÿ:", 1477)
        lb_design_selection_number.Text = Localizator.[Shared].Translate("Î-Ì:", 1303)
        lb_design_product_okp_code.Text = Localizator.[Shared].Translate("ÎÊÏ(ğ):", 1301)
        lb_product_nomination_name_x.Text = Localizator.[Shared].Translate("Íîìåíêëàòóðà:", 1478)
        lb_product_modification_name_x.Text = Localizator.[Shared].Translate("Ìîäèôèêàöèÿ:", 1480)
        lb_design_product_code_x.Text = Localizator.[Shared].Translate("Êîä âèäà èçäåëèÿ:", 1432)
        lb_product_modification_name.Text = Localizator.[Shared].Translate("Ìîäèôèêàöèÿ:", 1433)
        lb_design_product_brand_x.Text = Localizator.[Shared].Translate("Bèä êîíñòğóêöèîííîãî ìàòåğèàëà:", 1431)
        lb_design_product_code1x.Text = Localizator.[Shared].Translate("Âèä ïğèÿòèÿ:", 1430)
        lb_design_product_form_x.Text = Localizator.[Shared].Translate("Êîä ôîğìû:", 1479)
    End Sub

    ''' <summary>
    ''' Arguments bind by position, not by name. The sixth control passed (the kind-code box)
    ''' arrives as tx_material_code_x and receives Count.
    ''' </summary>
    Private Sub CopyMaterialToForm(ByVal material As ItemRecord.ItemCategory, _
                                   ByVal ty_material_code As Control, _
                                   ByVal ty_material_code_x As Control, _
                                   ByVal tx_material_mark As Control, _
                                   ByVal tx_material_full_name As Control, _
                                   ByVal tx_material_brand_x As Control, _
                                   ByVal tx_material_code_x As Control, _
                                   ByVal ty_material_form As Control)

        ' The slot's controls are enabled only here, so this code enables only slots that received
        ' a material.
        ty_material_form.Enabled = True
        tx_material_code_x.Enabled = True
        tx_material_brand_x.Enabled = True
        tx_material_full_name.Enabled = True
        tx_material_mark.Enabled = True
        ty_material_code_x.Enabled = True
        ty_material_code.Enabled = True

        ' String.Concat turns Level into text before adding the translated suffix.
        ty_material_code.Text = String.Concat(material.Level, Localizator.[Shared].Translate(" Ç Ê", 1472))
        ty_material_code_x.Text = material.Kind.ToString()
        tx_material_mark.Text = material.SizeKb.ToString()
        tx_material_full_name.Text = material.Ways.ToString()
        tx_material_brand_x.Text = material.LineSize.ToString()
        tx_material_code_x.Text = material.Count.ToString()
        ' The {0} format writes TotalSizeKb in its default text form, the same as ToString would.
        ty_material_form.Text = String.Format("{0}", material.TotalSizeKb)
    End Sub

    Private Sub tx_material2_kind_code_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub tx_material3_form_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
End Class
