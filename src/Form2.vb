''' <summary>
''' A selection dialog that lists active items with their price and available stock, narrowed by
''' text, item type and warehouse, and fills the public fields with the chosen row. On load it fills
''' both warehouse lists, clears _load so the handlers may react, and builds the grid through
''' Wczytaj_DGV. The radio buttons swap the query fragments held in pom_select and pom_where, and
''' the checkboxes, filter button and warehouse list reload the grid. Each row change rebuilds the
''' unit list. Button_Wybierz copies the row and inputs into the public fields for the caller to
''' read.
''' </summary>
Public Class Form2
    Public _TowarKod As String = "" 'kod towaru
    Public _TowarNazwa As String = ""
    Public _TowarEan As String = ""
    Public _TowarID As Integer = 0
    Public _TowarTyp As Integer = 0
    Public _JM As String = "" 'jednostka miary
    ''' <summary>
    ''' Stays at this default until Button_Wybierz copies in the quantity from NumericUpDown_Ilosc.
    ''' </summary>
    Public _Ilosc As Double = 0.0001
    Public _Magazyn As String = ""
    Public _MagazynID As Integer = 0

    Dim pom_select As String = "CDN.Towary.Twr_TwrId, CDN.Towary.Twr_Typ, case when CDN.Towary.Twr_Typ = 1 then 'Towar' else 'Usługa' end as Typ, CDN.Towary.Twr_Kod, CDN.Towary.Twr_EAN, CDN.Towary.Twr_Nazwa, CDN.Towary.Twr_JM, ISNULL ((SELECT     TOP (1) TwI_Dostepne FROM dbo.JK_Dostepne_MAG_TWR(GETDATE(), @@MagID@@ , CDN.Towary.Twr_TwrId) AS jk_dostepne_mag_twr_1), 0) AS Dostepne, CDN.TwrCeny.TwC_Wartosc AS Cena"
    Dim pom_from As String = "CDN.Towary INNER JOIN CDN.TwrCeny ON CDN.Towary.Twr_TwrId = CDN.TwrCeny.TwC_TwrID AND CDN.Towary.Twr_TwCNumer = CDN.TwrCeny.TwC_TwCNumer"
    ''' <summary>
    ''' ISNULL turns an item with no stock row into 0, so such items fail the "&gt; 0" test and are
    ''' left out of the available-stock list.
    ''' </summary>
    Dim pom_where As String = "(CDN.Towary.Twr_NieAktywny = 0) and (ISNULL ((SELECT TOP (1) TwI_Dostepne FROM dbo.JK_Dostepne_MAG_TWR(GETDATE(), @@MagID@@, CDN.Towary.Twr_TwrId) AS jk_dostepne_mag_twr_1), 0) > 0)"
    Dim pom_where_Filtr As String = ""
    ''' <summary>
    ''' Stays True while Form2_Load binds the combo boxes, so handlers fired by that binding return
    ''' at once instead of loading the grid early.
    ''' </summary>
    Dim _load As Boolean = True

    ''' <summary>
    ''' Set by the caller before the form opens. Form2_Load checks RadioButton_Wszystkie only after
    ''' _load is False, so its handler switches the query to all warehouses.
    ''' </summary>
    Public _Wszystkie As Boolean = False

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only warehouses with Mag_Typ 1 that are not inactive, sorted by symbol. Both combo boxes
        ' share this one DataTable.
        Dim dt_magazyny As DataTable = JK_Bibliotekax_4.Module_JK_Tabele.Tabela_Select("Mag_Symbol, Mag_MagID", "cdn.Magazyny", " (Mag_Typ = 1) AND (Mag_NieAktywny = 0) ", "Mag_Symbol", False, 0)
        Me.ComboBox_Magazyn.DataSource = dt_magazyny
        Me.ComboBox_Magazyn.DisplayMember = "Mag_Symbol"
        Me.ComboBox_Magazyn.ValueMember = "Mag_MagID"

        Me.ComboBox_Z_Magazynu.DataSource = dt_magazyny
        Me.ComboBox_Z_Magazynu.DisplayMember = "Mag_Symbol"
        Me.ComboBox_Z_Magazynu.ValueMember = "Mag_MagID"
        _load = False
        If _Wszystkie = True Then Me.RadioButton_Wszystkie.Checked = True

        Call Wczytaj_DGV()
    End Sub

    Private Sub Button_Wybierz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Wybierz.Click
        ' SelectedRows(0) requires a selected row. DGV_Surowce_SelectionChanged enables this
        ' button only when one exists.
        _TowarKod = DGV_Surowce.SelectedRows(0).Cells("DGV_Surowce_Kod").Value
        _TowarID = DGV_Surowce.SelectedRows(0).Cells("DGV_Surowce_id").Value


        ' The text may be the item's base unit or one of the extra units loaded for the selected
        ' row.
        _JM = Me.ComboBox_JM.Text
        _Ilosc = Me.NumericUpDown_Ilosc.Value
        _Magazyn = Me.ComboBox_Magazyn.Text

        _TowarNazwa = DGV_Surowce.SelectedRows(0).Cells("DGV_Surowce_Nazwa").Value
        _TowarEan = DGV_Surowce.SelectedRows(0).Cells("DGV_Surowce_EAN").Value
        _TowarTyp = DGV_Surowce.SelectedRows(0).Cells("DGV_Surowce_TWR_USL").Value
    End Sub

    Private Sub Button_Zamknuj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zamknuj.Click

    End Sub

    Private Sub DGV_Surowce_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_Surowce.SelectionChanged
        ' Rebuilds the unit list: the base unit from the grid row comes first, then the extra
        ' units from cdn.TwrJMZ for the same item id, sorted by unit. The text is then reset to
        ' the base unit.
        If Me.DGV_Surowce.SelectedRows.Count > 0 Then
            ComboBox_JM.Items.Clear()
            ComboBox_JM.Items.Add(DGV_Surowce.SelectedRows(0).Cells("DGV_Surowce_JMsurowca").Value)

            'wczytaj dla towaru dodatkowe jednostki miary
            Dim dt_jm As DataTable = JK_Bibliotekax_4.Module_JK_Tabele.Tabela_Select("TwJZ_JM, TwJZ_TwJZId", "cdn.TwrJMZ", "TwJZ_TwrID = " & DGV_Surowce.SelectedRows(0).Cells("DGV_Surowce_id").Value, "TwJZ_JM", False, 0)
            For Each dr As DataRow In dt_jm.Rows
                ComboBox_JM.Items.Add(dr("TwJZ_JM"))
            Next
            ComboBox_JM.Text = DGV_Surowce.SelectedRows(0).Cells("DGV_Surowce_JMsurowca").Value

        End If

        ' Runs on every selection change, even when no row is selected.
        NumericUpDown_Ilosc.Value = 1

        ' In the available-stock mode the target warehouse follows the warehouse used to filter
        ' the list. Otherwise it falls back to the first warehouse in symbol order.
        If Me.RadioButton_Dostepne.Checked = True Then
            Me.ComboBox_Magazyn.Text = Me.ComboBox_Z_Magazynu.Text
        Else
            Me.ComboBox_Magazyn.SelectedIndex = 0
        End If


        Button_Wybierz.Enabled = DGV_Surowce.SelectedRows.Count <> 0
    End Sub

    Private Sub ComboBox_JM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_JM.SelectedIndexChanged

    End Sub

    Private Sub NumericUpDown_Ilosc_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_Ilosc.ValueChanged

    End Sub

    Private Sub ComboBox_Magazyn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Magazyn.SelectedIndexChanged

    End Sub

    Private Sub Button_Filtruj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Filtruj.Click
        ' The text filter takes effect only on this click, not while typing.
        pom_where_Filtr = TextBox_Filtruj.Text.Trim
        Call Wczytaj_DGV()
    End Sub

    Private Sub RadioButton_Dostepne_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton_Dostepne.CheckedChanged
        If _load = True Then Exit Sub
        If RadioButton_Dostepne.Checked = True Then
            Me.ComboBox_Z_Magazynu.Enabled = True
            ' Restores the per-warehouse query, with the placeholder filled in later by
            ' Wczytaj_DGV.
            pom_select = "CDN.Towary.Twr_TwrId, CDN.Towary.Twr_Typ, case when CDN.Towary.Twr_Typ = 1 then 'Towar' else 'Usługa' end as Typ, CDN.Towary.Twr_Kod, CDN.Towary.Twr_EAN, CDN.Towary.Twr_Nazwa, CDN.Towary.Twr_JM, ISNULL ((SELECT     TOP (1) TwI_Dostepne FROM dbo.JK_Dostepne_MAG_TWR(GETDATE(), @@MagID@@ , CDN.Towary.Twr_TwrId) AS jk_dostepne_mag_twr_1), 0) AS Dostepne, CDN.TwrCeny.TwC_Wartosc AS Cena"
            pom_where = "(CDN.Towary.Twr_NieAktywny = 0) and (ISNULL ((SELECT TOP (1) TwI_Dostepne FROM dbo.JK_Dostepne_MAG_TWR(GETDATE(), @@MagID@@ , CDN.Towary.Twr_TwrId) AS jk_dostepne_mag_twr_1), 0) > 0)"
            Call Wczytaj_DGV()

        End If
    End Sub

    Private Sub RadioButton_Wszystkie_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton_Wszystkie.CheckedChanged
        If _load = True Then Exit Sub
        If RadioButton_Wszystkie.Checked = True Then
            Me.ComboBox_Z_Magazynu.Enabled = False
            ' This variant totals stock across warehouses and has no placeholder. The where clause
            ' also drops the stock > 0 condition, so items with no stock are listed too.
            pom_select = "CDN.Towary.Twr_TwrId, CDN.Towary.Twr_Typ, case when CDN.Towary.Twr_Typ = 1 then 'Towar' else 'Usługa' end as Typ, CDN.Towary.Twr_Kod, CDN.Towary.Twr_EAN, CDN.Towary.Twr_Nazwa, CDN.Towary.Twr_JM, ISNULL ((SELECT     TOP (1) TwI_Dostepne FROM dbo.JK_Dostepne_TWR(GETDATE(), CDN.Towary.Twr_TwrId) AS jk_dostepne_mag_twr_1), 0) AS Dostepne, CDN.TwrCeny.TwC_Wartosc AS Cena"
            pom_where = "(CDN.Towary.Twr_NieAktywny = 0)"
            Call Wczytaj_DGV()
        End If
    End Sub

    Private Sub ComboBox_Z_Magazynu_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_Z_Magazynu.SelectedIndexChanged
        If _load = True Then Exit Sub
        ' Only the available-stock query depends on this warehouse, so changing it in the all mode
        ' does not reload the grid.
        If RadioButton_Dostepne.Checked = True Then
            Call Wczytaj_DGV()
        End If
    End Sub

    ''' <summary>
    ''' Builds the query from the current fragments, adds the text filter (a LIKE on code, name or
    ''' EAN, with quotes doubled) and the type filter, and rebinds the grid sorted by Twr_Kod.
    ''' </summary>
    Private Sub Wczytaj_DGV()
        Dim pom_where_gl As String
        Dim pom_select_x As String = pom_select
        Dim pom_where_x As String = pom_where
        If RadioButton_Dostepne.Checked = True Then
            ' The id is padded with spaces and replaced in both the select and the where fragment,
            ' because both call the per-warehouse function.
            pom_where_x = pom_where.Replace("@@MagID@@", " " & ComboBox_Z_Magazynu.SelectedValue & " ")
            pom_select_x = pom_select.Replace("@@MagID@@", " " & ComboBox_Z_Magazynu.SelectedValue & " ")
        End If

        'filtrowanie

        pom_where_gl = IIf(pom_where_Filtr.Trim <> "", " and ( twr_kod like '%" & pom_where_Filtr.Trim.Replace("'", "''") & "%' or twr_nazwa like '%" & pom_where_Filtr.Trim.Replace("'", "''") & "%' or twr_ean like '%" & pom_where_Filtr.Trim.Replace("'", "''") & "%' )", "")
        ' Example: with Towary checked and Uslugi unchecked, this adds " and Twr_Typ <> 0 ", so
        ' only Twr_Typ 1 remains. With both unchecked, both conditions are added. With both
        ' checked, nothing is added.
        pom_where_gl &= IIf(Me.CheckBox_Towary.Checked = True And Me.CheckBox_Uslugi.Checked = True, "", IIf(Me.CheckBox_Towary.Checked = False, " and Twr_Typ <> 1 ", "") & IIf(Me.CheckBox_Uslugi.Checked = False, " and Twr_Typ <> 0 ", ""))


        ' The grid is hidden and its layout suspended while the query runs and the data is
        ' rebound, then shown again.
        Me.DGV_Surowce.Visible = False
        Me.DGV_Surowce.SuspendLayout()
        Dim dt_czesci As DataTable = JK_Bibliotekax_4.Module_JK_Tabele.Tabela_Select(pom_select_x, pom_from, pom_where_x & pom_where_gl, "Twr_Kod", False, 0)

        ' Only the columns defined on the grid are shown, so the query columns must match the
        ' names those columns are bound to.
        Me.DGV_Surowce.AutoGenerateColumns = False
        Me.DGV_Surowce.DataSource = dt_czesci
        Me.DGV_Surowce.ResumeLayout()
        Me.DGV_Surowce.Visible = True

    End Sub

    ''' <summary>
    ''' Like CheckBox_Uslugi, a change only reloads once loading has finished.
    ''' </summary>
    Private Sub CheckBox_Towary_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox_Towary.CheckedChanged
        If _load = True Then Exit Sub
        Call Wczytaj_DGV()
    End Sub

    Private Sub CheckBox_Uslugi_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox_Uslugi.CheckedChanged
        If _load = True Then Exit Sub
        Call Wczytaj_DGV()
    End Sub
End Class
