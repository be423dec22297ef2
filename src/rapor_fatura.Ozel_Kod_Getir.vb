' Rebuilds five labelled filter lists for one type code and lets the form close only through its
' exit button. HOK_Getir reads the five captions from hk_adlar and fills the labels. It then binds
' each of ComboBox1 to ComboBox5 to the matching hk_ad1 to hk_ad5 table, with an extra XL_Tumu row
' appended and preselected. Finally it applies the texts kept in FL(Inx). Kontrol is False for the
' whole reload and becomes True only at the end. FormClosing cancels every close unless B_CIK has
' first set its Tag to "1".
Partial Public Class rapor_fatura
    Inherits System.Windows.Forms.Form

    Sub HOK_Getir(ByVal HTUR As Integer, ByVal Inx As Integer)
        Dim Sorgu As String = ""
        Dim TBLTMP As New DataTable
        Dim Sayac As Integer = 0
        ' Kontrol stays False until all five boxes and their stored texts are in place, and is set
        ' True only on the last line.
        Kontrol = False

        Sorgu = ""
        Sorgu = "SELECT  a_tur, a_ad1, a_ad2, a_ad3, a_ad4, a_ad5"
        Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_adlar"
        Sorgu = Sorgu & " WHERE(a_tur = " & HTUR & ")"
        TBLTMP = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T", False, False, False)

        ' Captions come only from row 0 of the hk_adlar result for this type, through NULA.
        L_1.Text = eyaz.eyazdll4.NULA(TBLTMP, 0, "a_ad1")
        L_2.Text = eyaz.eyazdll4.NULA(TBLTMP, 0, "a_ad2")
        L_3.Text = eyaz.eyazdll4.NULA(TBLTMP, 0, "a_ad3")
        L_4.Text = eyaz.eyazdll4.NULA(TBLTMP, 0, "a_ad4")
        L_5.Text = eyaz.eyazdll4.NULA(TBLTMP, 0, "a_ad5")

        Sorgu = "SELECT a_sira, a_deger"
        Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_ad1"
        Sorgu = Sorgu & " WHERE(a_tur = " & HTUR & ")"
        Sorgu = Sorgu & " ORDER BY a_deger"
        TBLTMP = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T", True, True, True)
        ' The added row has a_sira "0" and a_deger XL_Tumu and is appended after the sorted rows,
        ' so it is always last. With 3 fetched rows it becomes row index 3, which the next lines
        ' select.
        TBLTMP.Rows.Add("0", eyaz.eyazdll4.XL_Tumu)
        ComboBox1.DisplayMember = "a_deger"
        ComboBox1.ValueMember = "a_sira"
        ComboBox1.DataSource = TBLTMP
        ComboBox1.SelectedIndex = TBLTMP.Rows.Count - 1

        Sorgu = "SELECT a_sira, a_deger"
        Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_ad2"
        Sorgu = Sorgu & " WHERE(a_tur = " & HTUR & ")"
        Sorgu = Sorgu & " ORDER BY a_deger"
        TBLTMP = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T", True, True, True)
        TBLTMP.Rows.Add("0", eyaz.eyazdll4.XL_Tumu)
        ComboBox2.DisplayMember = "a_deger"
        ComboBox2.ValueMember = "a_sira"
        ComboBox2.DataSource = TBLTMP
        ComboBox2.SelectedIndex = TBLTMP.Rows.Count - 1

        Sorgu = "SELECT a_sira, a_deger"
        Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_ad3"
        Sorgu = Sorgu & " WHERE(a_tur = " & HTUR & ")"
        Sorgu = Sorgu & " ORDER BY a_deger"
        TBLTMP = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T", True, True, True)
        TBLTMP.Rows.Add("0", eyaz.eyazdll4.XL_Tumu)
        ComboBox3.DisplayMember = "a_deger"
        ComboBox3.ValueMember = "a_sira"
        ComboBox3.DataSource = TBLTMP
        ComboBox3.SelectedIndex = TBLTMP.Rows.Count - 1

        Sorgu = "SELECT a_sira, a_deger"
        Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_ad4"
        Sorgu = Sorgu & " WHERE(a_tur = " & HTUR & ")"
        Sorgu = Sorgu & " ORDER BY a_deger"
        TBLTMP = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T", True, True, True)
        TBLTMP.Rows.Add("0", eyaz.eyazdll4.XL_Tumu)
        ComboBox4.DisplayMember = "a_deger"
        ComboBox4.ValueMember = "a_sira"
        ComboBox4.DataSource = TBLTMP
        ComboBox4.SelectedIndex = TBLTMP.Rows.Count - 1


        Sorgu = "SELECT a_sira, a_deger"
        Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_ad5"
        Sorgu = Sorgu & " WHERE(a_tur = " & HTUR & ")"
        Sorgu = Sorgu & " ORDER BY a_deger"
        TBLTMP = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T", True, True, True)
        TBLTMP.Rows.Add("0", eyaz.eyazdll4.XL_Tumu)
        ComboBox5.DisplayMember = "a_deger"
        ComboBox5.ValueMember = "a_sira"
        ComboBox5.DataSource = TBLTMP
        ComboBox5.SelectedIndex = TBLTMP.Rows.Count - 1

        ' These assignments override the default XL_Tumu selection with the texts recorded for
        ' entry Inx, after all five lists are bound.
        ComboBox1.Text = FL(Inx).OK1
        ComboBox2.Text = FL(Inx).OK2
        ComboBox3.Text = FL(Inx).OK3
        ComboBox4.Text = FL(Inx).OK4
        ComboBox5.Text = FL(Inx).OK5

        Kontrol = True
    End Sub
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' The Tag is set before disposing because it is the value the FormClosing handler checks.
        B_CIK.Tag = "1"
        Me.Dispose()
    End Sub
    Private Sub rapor_fatura_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Tag is compared as the string "1", so any close not started by B_CIK is cancelled.
        If B_CIK.Tag <> "1" Then e.Cancel = True
    End Sub
End Class
