' Adds or updates a line of a stock movement document from an edit box (GroupBox5) and opens a
' stock sufficiency check for the saved document. While the box is shown, Panel3, Panel5 and
' Panel6 are expected to be disabled; finishing paths re-enable them and hide the box. After a
' line changes, the document is reloaded with stok_fisi and its totals are recomputed with
' Toplam_Hesapla.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll
Imports DevExpress.XtraEditors.Repository
Imports System.Data.OleDb
Partial Public Class STOK_ISLEM_C
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents BIRIMLER As ComboBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents DG2 As eyaz.XGrid
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents RB_Guncelle As RadioButton

    Sub LStok_Yeterlilik()

        ' A document still marked as a new record has no stored ID, so the check is refused.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş Belgede Stok Yeterliliği Sorgulanamaz.", "T")
        Else
            ' The dialog gets the module code, the document type and the document ID.
            Dim XX As New Stok_Yeterlilik
            XX.MODUL = "STKH"
            XX.XTUR = Val(ComboBox2.SelectedValue.ToString)
            XX.XID = Val(K_ID.Text)
            XX.ShowDialog()

        End If

    End Sub


    ''' <summary>
    ''' Cancels the edit by restoring the panels and hiding the edit box, without writing anything.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click

        Panel5.Enabled = True
        Panel3.Enabled = True
        Panel6.Enabled = True
        GroupBox5.Visible = False

    End Sub
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        Dim sql As String = ""
        Dim dt As New DataTable
        Dim bb As String = ""
        Dim ee As String = ""
        ' When MuhasebeKontrol reports the document as blocked, its message is shown and nothing
        ' is saved. The panels stay as they were.
        If MuhasebeKontrol("stkhmas", Val(ComboBox2.SelectedValue.ToString), Val(K_ID.Text), ee, Sozlukde_Bul("Evrak Silinemez", L_LISAN)) Then
            MKUTU(ee, "T", "Uyarı")
            GroupBox5.Visible = False
            Exit Sub
        End If


        ' In new-line mode, T_Kalem_Ekle does the insert, and the shared refresh follows.
        If RB_Yeni.Checked = True Then


            T_Kalem_Ekle()
            Panel5.Enabled = True
            Panel3.Enabled = True
            Panel6.Enabled = True
            GroupBox5.Visible = False
            stok_fisi(Val(ComboBox2.SelectedValue), Val(K_ID.Text))
            Toplam_Hesapla()
            Exit Sub
        End If


        sql = ""
        ' A non-zero total of a_cikan for this row and stock means serial or lot quantities are
        ' already tied to it, so the update is refused.
        sql = "SELECT sum(a_cikan) as a_miktar"
        sql &= " FROM " & KUL.tfrm & "stokparti"
        sql &= " WHERE "
        sql &= " (a_tur = " & Val(ComboBox2.SelectedValue.ToString) & ") AND "
        sql &= " (a_id = " & Val(K_ID.Text) & ") AND "
        sql &= " (a_sira = " & NULN(DG2, DG2.X_Secili_Satir, "sira") & ") AND "
        sql &= " (a_stok_id = " & Val(TextBox6.Tag) & ")"
        dt = SQL_TABLO(sql, "Lot", True, True, True)

        If NULD(dt, 0, "a_miktar") <> 0 Then
            MKUTU("Seri Lot Seçimi Yapılmış Stok Güncellenemez", "T", "Uyarı")
            Panel5.Enabled = True
            Panel3.Enabled = True
            Panel6.Enabled = True
            GroupBox5.Visible = False
            Exit Sub
        End If
        Dim BRMC As Integer = 0
        Dim BRMM As String = ""
        ' The unit list text is fixed-width: characters 1–30 hold the unit name and characters
        ' 31–40 hold its conversion factor.
        BRMC = Val(Trim(Mid(BIRIMLER.Text, 31, 10)))
        BRMM = Trim(Mid(BIRIMLER.Text, 1, 30))


        ' The row's old quantity is read before the UPDATE so the stock totals can be reversed
        ' afterwards.
        sql = ""
        sql = "SELECT a_sira, a_mik"
        sql &= " FROM " & KUL.tper & "stkhdet"
        sql &= " WHERE a_tur =" & Val(ComboBox2.SelectedValue) & " AND a_id=" & Val(K_ID.Text) & " AND a_stok_id=" & Val(TextBox6.Tag)
        sql &= " AND  a_sira =" & NULN(DG2, DG2.X_Secili_Satir, "sira")
        dt = SQL_TABLO(sql, "T", False, False, False)

        If RB_Guncelle.Checked = True Then
            sql = ""
            sql = "UPDATE " & KUL.tper & "stkhdet"
            sql &= " SET "
            sql &= " a_sbrmmik =  " & Val(V_SIL(TextBox10.Text)) & ", "
            sql &= " a_sbrm    = '" & Replace(BRMM, "'", "''") & "' , "
            sql &= " a_sbrmcrp =  " & BRMC & ", "
            sql &= " a_sbrmfiy =  " & Val(V_SIL(TextBox15.Text)) & " , "
            sql &= " a_mik     =  " & Val(V_SIL(TextBox18.Text)) & " ,"
            ' The base-unit price is the entered unit price divided by the factor. For example,
            ' 120 per box with a factor of 12 gives 10.
            sql &= " a_brmfiy  =  " & Val(V_SIL(TextBox15.Text)) / BRMC & ","
            sql &= " a_tutar   =  " & Val(V_SIL(TextBox16.Text)) & ","
            sql &= " a_ack     =N'" & Replace(TextBox3.Text, "'", "''") & "'"
            sql &= " WHERE a_tur =" & Val(ComboBox2.SelectedValue) & " AND a_id=" & Val(K_ID.Text) & " AND a_stok_id=" & Val(TextBox6.Tag)
            sql &= " AND  a_sira =" & NULN(DG2, DG2.X_Secili_Satir, "sira")
            ' Stock is adjusted only if the UPDATE succeeds. The old quantity is first removed
            ' ("C-") and then the new one is applied ("C+"), both for the stock total and for the
            ' warehouse in TextBox12.Tag.
            If SQL_KOS(sql) Then
                BG.stok_miktar(Val(TextBox6.Tag), NULD(dt, 0, "a_mik"), "C-")
                BG.depo_stok_miktar(Val(TextBox12.Tag), Val(TextBox6.Tag), NULD(dt, 0, "a_mik"), "C-")
                BG.stok_miktar(Val(TextBox6.Tag), Val(V_SIL(TextBox18.Text)), "C+")
                BG.depo_stok_miktar(Val(TextBox12.Tag), Val(TextBox6.Tag), Val(V_SIL(TextBox18.Text)), "C+")
            End If
            Panel5.Enabled = True
            Panel3.Enabled = True
            Panel6.Enabled = True
            GroupBox5.Visible = False
            stok_fisi(Val(ComboBox2.SelectedValue), Val(K_ID.Text))
            Toplam_Hesapla()
        Else
            ' When neither mode is selected, the method leaves the edit box open and the panels
            ' unchanged.
            Exit Sub

        End If


    End Sub
End Class
