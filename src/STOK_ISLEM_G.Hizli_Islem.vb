' Handles quick actions on a stock voucher. A choice in ComboBox7 is sent to one of several
' operations, and an update group either adds a new line or rewrites the selected grid line's
' quantity, unit, prices and note. The barcode entry and the finished update paths both reload the
' voucher grid with stok_fisi and then recompute totals with Toplam_Hesapla. A voucher counts as
' unsaved while KKON.Text equals X_YENI_KAYIT: barcode entry saves it first, and the stock
' sufficiency check refuses to run.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports eyaz.eyazdll4

Partial Public Class STOK_ISLEM_G
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents BIRIMLER As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_Guncelle As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Yeni As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' A new voucher is saved first so K_ID holds a voucher ID for the barcode form. If saving
    ''' fails, the user is warned and sent back to the stock field.
    ''' </summary>
    Private Sub KareBarkodGir()
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            Dim BELGE_KAYDEDILDI As Boolean = EVRAK_EKLE()
            If BELGE_KAYDEDILDI = False Then
                eyaz.eyazdll4.MKUTU("Belge Kaydedilmeden Stok Girilemez", "T", "Uyarı")
                TextBox6.Focus()
                Exit Sub
            End If
        End If
        ' The dialog gets the voucher type, date, ID, a zero account value and the warehouse from
        ' TextBox12.Tag. After it closes, the grid and totals are reloaded and the entry fields
        ' are cleared, with TextBox6.Tag reset to "0".
        Dim frm As New KareBarkodOku
        frm.F_TUR.Text = Val(ComboBox2.SelectedValue)
        frm.F_Tarih.Text = TextBox5.Text
        frm.F_ID.Text = K_ID.Text
        frm.F_CARI.Text = 0
        frm.F_Ambar.Text = Val(TextBox12.Tag)
        frm.ShowDialog()
        frm.Dispose()
        Call stok_fisi(Val(ComboBox2.SelectedValue), Val(K_ID.Text))
        Call Toplam_Hesapla()
        TextBox6.Tag = "0"
        TextBox6.Text = ""
        Label13.Text = ""
        TextBox10.Text = ""
        TextBox3.Text = ""
        TextBox15.Text = ""
        TextBox16.Text = ""
        TextBox6.Focus()
    End Sub
    ''' <summary>
    ''' ComboBox7's text is compared with labels translated into the current language, so the combo
    ''' items must come from the same translations. Text that matches no label does nothing.
    ''' </summary>
    Private Sub SimpleButton2_Click_1(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        Dim X As String
        X = ComboBox7.Text
        If X = eyaz.eyazdll4.Sozlukde_Bul("Depo Değiştir", eyaz.eyazdll4.L_LISAN) Then
            Call DepoDegistir()
        ElseIf X = eyaz.eyazdll4.Sozlukde_Bul("Seri Lot Çıkışı", eyaz.eyazdll4.L_LISAN) Then
            Call SeriLotCikisi()
        ElseIf X = eyaz.eyazdll4.Sozlukde_Bul("Masraf Merkezleri", eyaz.eyazdll4.L_LISAN) Then
            Call MasrafMerkezleri()
        ElseIf X = eyaz.eyazdll4.Sozlukde_Bul("Kare Barkod Girişi", eyaz.eyazdll4.L_LISAN) Then
            Call KareBarkodGir()
        ElseIf X = eyaz.eyazdll4.Sozlukde_Bul("Stok Yeterlilik Durumu", eyaz.eyazdll4.L_LISAN) Then
            Call LStok_Yeterlilik()
        End If
    End Sub
    ''' <summary>
    ''' The sufficiency form runs only for a saved voucher and gets module "STKH" plus the voucher
    ''' type and ID.
    ''' </summary>
    Public Sub LStok_Yeterlilik()
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            eyaz.eyazdll4.SORU("Uyarı", "Kaydedilmemiş Belgede Stok Yeterliliği Sorgulanamaz.", "T")
        Else
            Dim FRM As New Stok_Yeterlilik
            FRM.MODUL = "STKH"
            FRM.XTUR = Val(ComboBox2.SelectedValue.ToString)
            FRM.XID = Val(K_ID.Text)
            FRM.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Cancel re-enables the entry panels and hides the update group without writing anything.
    ''' </summary>
    Private Sub SimpleButton5_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton5.Click
        Panel5.Enabled = True
        Panel3.Enabled = True
        Panel6.Enabled = True
        GroupBox5.Visible = False
    End Sub
    Private Sub SimpleButton6_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton6.Click
        Dim Q As String = ""
        Dim T As New DataTable
        Dim AMIK As String = ""
        Dim HATA As String = ""

        ' If the accounting check reports that the voucher cannot be changed, the message in HATA
        ' is shown and the group is hidden. The panels are not re-enabled on this path.
        If genel.MuhasebeKontrol("stkhmas", Val(ComboBox2.SelectedValue.ToString), Val(K_ID.Text), HATA, eyaz.eyazdll4.Sozlukde_Bul("Evrak Silinemez", eyaz.eyazdll4.L_LISAN)) = True Then
            eyaz.eyazdll4.MKUTU(HATA, "T", "Uyarı")
            GroupBox5.Visible = False
            Exit Sub
        End If
        ' On the new-line path, T_Kalem_Ekle adds the entry and then the grid and totals are
        ' refreshed.
        If RB_Yeni.Checked Then
            Call T_Kalem_Ekle()
            Panel5.Enabled = True
            Panel3.Enabled = True
            Panel6.Enabled = True
            GroupBox5.Visible = False
            Call stok_fisi(Val(ComboBox2.SelectedValue), Val(K_ID.Text))
            Toplam_Hesapla()
        Else
            ' The update path first sums a_giren in stokparti for this voucher line and stock. Any
            ' non-zero lot or serial entry blocks the update.
            Q = ""
            Q = "SELECT sum(a_giren) as a_miktar"
            Q = Q & " FROM " & KUL.tfrm & "stokparti"
            Q = Q & " WHERE "
            Q = Q & " (a_tur = " & Val(ComboBox2.SelectedValue.ToString) & ") AND "
            Q = Q & " (a_id = " & Val(K_ID.Text) & ") AND "
            Q = Q & " (a_sira = " & NULN(DG2, DG2.X_Secili_Satir, "sira") & ") AND "
            Q = Q & " (a_stok_id = " & Val(TextBox6.Tag) & ")"
            T = SQL_TABLO(Q, "Lot", True, True, True)
            If NULD(T, 0, "a_miktar") <> 0 Then
                eyaz.eyazdll4.MKUTU("Seri Lot Giriş Yapılmış Stok Güncellenemez", "T", "Uyarı")
                Panel5.Enabled = True
                Panel3.Enabled = True
                Panel6.Enabled = True
                GroupBox5.Visible = False
                Exit Sub
            End If
            ' BIRIMLER's text holds the unit name in characters 1 to 30 and its conversion factor
            ' in characters 31 to 40. For example, "KOLI" padded to 30 characters followed by "12"
            ' gives YENIBRM "KOLI" and IK 12.
            Dim IK As Integer = 0
            Dim YENIBRM As String = ""
            IK = Val(Trim(Mid(BIRIMLER.Text, 31, 10)))
            YENIBRM = Trim(Mid(BIRIMLER.Text, 1, 30))
            ' The line's current a_mik is read before it is overwritten, so the old quantity can
            ' be reversed from the stock totals.
            Q = ""
            Q = "SELECT a_sira, a_mik"
            Q = Q & " FROM " & KUL.tper & "stkhdet"
            Q = Q & " WHERE a_tur =" & Val(ComboBox2.SelectedValue) & " AND a_id=" & Val(K_ID.Text) & " AND a_stok_id=" & Val(TextBox6.Tag)
            Q = Q & " AND a_sira=" & NULN(DG2, DG2.X_Secili_Satir, "sira")
            T = SQL_TABLO(Q, "T", False, False, False)
            If RB_Guncelle.Checked Then
                Q = ""
                Q = "UPDATE " & KUL.tper & "stkhdet"
                Q = Q & " SET "
                Q = Q & " a_sbrmmik =  " & Val(V_SIL(TextBox10.Text)) & ", "
                Q = Q & " a_sbrm    = '" & YENIBRM.Replace("'", "''") & "' , "
                Q = Q & " a_sbrmcrp =  " & IK & ", "
                Q = Q & " a_sbrmfiy =  " & Val(V_SIL(TextBox15.Text)) & " , "
                Q = Q & " a_mik     =  " & Val(V_SIL(TextBox18.Text)) & " ,"
                ' The base unit price is the unit price divided by the conversion factor. For
                ' example, 120 per box with IK 12 gives 10.
                Q = Q & " a_brmfiy  =  " & (Val(V_SIL(TextBox15.Text)) / IK) & ","
                Q = Q & " a_tutar   =  " & Val(V_SIL(TextBox16.Text)) & ","
                Q = Q & " a_ack     =N'" & TextBox3.Text.Replace("'", "''") & "'"
                Q = Q & " WHERE a_tur =" & Val(ComboBox2.SelectedValue) & " AND a_id=" & Val(K_ID.Text) & " AND a_stok_id=" & Val(TextBox6.Tag)
                Q = Q & " AND a_sira=" & NULN(DG2, DG2.X_Secili_Satir, "sira")
                ' Only when the UPDATE succeeds are the stock totals adjusted. The old quantity is
                ' removed with "G-" and the new TextBox18 quantity is added with "G+", both for
                ' overall stock and for the warehouse in TextBox12.Tag.
                If SQL_KOS(Q) = True Then
                    BG.stok_miktar(Val(TextBox6.Tag), NULD(T, 0, "a_mik"), "G-")
                    BG.depo_stok_miktar(Val(TextBox12.Tag), Val(TextBox6.Tag), NULD(T, 0, "a_mik"), "G-")
                    BG.stok_miktar(Val(TextBox6.Tag), Val(V_SIL(TextBox18.Text)), "G+")
                    BG.depo_stok_miktar(Val(TextBox12.Tag), Val(TextBox6.Tag), Val(V_SIL(TextBox18.Text)), "G+")
                End If
                Panel5.Enabled = True
                Panel3.Enabled = True
                Panel6.Enabled = True
                GroupBox5.Visible = False
                Call stok_fisi(Val(ComboBox2.SelectedValue), Val(K_ID.Text))
                Toplam_Hesapla()
            End If
        End If
    End Sub
End Class
