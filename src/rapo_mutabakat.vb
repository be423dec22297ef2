' Builds a per-customer balance reconciliation report. The form collects filters: cutoff date,
' customer code range, two customer classification codes, a balance comparison and a debit or
' credit side. Button1_Click runs the steps in order. It first clears this user's rows from
' tbl_gmutabakatliste. It then sums type 24 and type 23 cash movements per customer and writes one
' computed row per kept customer. Finally it joins those rows with customer and firm data and
' hands the table to a FastReport viewer. The two picker buttons only fill the classification
' filter boxes.
Imports FastReport
Imports FastReport.Data
Imports eyaz.eyazdll4
Public Class rapo_mutabakat
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' Disposing the form closes it; no state needs saving first.
        Me.Dispose()
    End Sub

    Private Sub rapo_mutabakat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each control's ENT_GIT or T_ENT_GIT points to the next one, forming a chain Ttextbox1,
        ' HL_LISTE1, HL_LISTE2, Button1.
        Ttextbox1.ENT_GIT = HL_LISTE1
        '
        HL_LISTE1.T_BASLIK.Text = Sozlukde_Bul("Cari Kodu", L_LISAN)
        HL_LISTE1.T_BASLIK.Tag = "CARI_Y"
        HL_LISTE1.T_ENT_GIT = HL_LISTE2
        '
        HL_LISTE2.T_BASLIK.Text = Sozlukde_Bul("Cari Kodu", L_LISAN)
        HL_LISTE2.T_BASLIK.Tag = "CARI_Y"
        HL_LISTE2.T_ENT_GIT = Button1
        '
        Me.Location = New Point(0, 0)
        '
        'Herzaman Ttextbox'un ENT_GIT özelliğinin ilkinden başlamak sartıyla sıraya not orda yapalım.
        '
        ComboBox6.Items.Clear()
        ' Index 0 is the empty entry, so by default no balance comparison is added to the query.
        ComboBox6.Items.Add("")
        ComboBox6.Items.Add(">=")
        ComboBox6.Items.Add(">")
        ComboBox6.Items.Add("<=")
        ComboBox6.Items.Add("<")
        ComboBox6.Items.Add("=")
        ComboBox6.SelectedIndex = 0
        '
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Tümü")
        ComboBox1.Items.Add("B")
        ComboBox1.Items.Add("A")
        ' Index 1 selects "B", so by default only debit-side balances are reported.
        ComboBox1.SelectedIndex = 1
        '
        Ttextbox1.TextBox1.Text = TTAR.TARIH()
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Doubles single quotes so user text stays inside an N'...' literal, e.g. O'Neil becomes
    ''' O''Neil. Nothing is returned unchanged.
    ''' </summary>
    Private Function Tirnak_Duzelt(ByVal metin As String) As String
        If metin Is Nothing Then Return metin
        Return metin.Replace("'", "''")
    End Function

    Private Sub Button1_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles Button1.Click
        '
        Dim SQL_cumle As String
        Dim veri_tablosu As New DataTable
        Dim Bakiye As Double
        Dim Ust_Bakiye_BA As String = ""
        Dim Ust_Bakiye_BAyazi As String = ""
        Dim Alt_Bakiye_BA As String = ""
        Dim Alt_Bakiye_BAyazi As String = ""
        Dim Bakiyetur As String = ""
        Dim Bakiye_yazi As Double = 0
        Dim Bakiye_yazi1 As String = ""
        Dim IND As Long
        Dim CARI_HTUR As String = ""
        Dim CARI_HGRP As String = ""
        Dim CARI_BAKIYE As String = ""
        '
        If Tmetin1.Metin.Text = "" Then
            CARI_HTUR = ""
        Else
            CARI_HTUR = " AND (cari.a_htur = N'" & Tirnak_Duzelt(Tmetin1.Metin.Text) & "')"
        End If
        If Tmetin2.Metin.Text = "" Then
            CARI_HGRP = ""
        Else
            CARI_HGRP = " AND (cari.a_hgrp = N'" & Tirnak_Duzelt(Tmetin2.Metin.Text) & "')"
        End If
        ' Only an operator that is one of the preset items is placed into SQL, and the empty item
        ' adds no condition.
        If Not ComboBox6.Text = "" And ComboBox6.Items.Contains(ComboBox6.Text) Then
            CARI_BAKIYE = " AND (cari.a_bakiye " & ComboBox6.Text & " " & Tsayi1.D_Deger() & ")"
        Else
            CARI_BAKIYE = ""
        End If
        '
        'Program tarafından hesaplanıp rapora çıkacak alanları almamız gerektiği için önce genel geçici bir tabloya kayıt edelim. 
        '
        SQL_cumle = ""
        ' Rows are keyed by a_user, so this run only clears its own rows. It must run before the
        ' inserts, or rows from a previous run would join into the report.
        SQL_cumle = "DELETE FROM tbl_gmutabakatliste"
        SQL_cumle = SQL_cumle & " WHERE(a_user = " & Val(KUL.KOD) & ")"
        Call SQL_KOS(SQL_cumle, False)
        '
        SQL_cumle = ""
        ' Type 24 amounts count as Borc and type 23 as Alacak, so each customer gets both totals
        ' in one grouped row.
        SQL_cumle = "SELECT SUM(CASE a_tur WHEN 23 THEN 0 WHEN 24 THEN a_mebla END) AS Borc, SUM(CASE a_tur WHEN 23 THEN a_mebla WHEN 24 THEN 0 END) AS Alacak, "
        SQL_cumle = SQL_cumle & " nakitgc.a_cari_id, cari.a_kod"
        SQL_cumle = SQL_cumle & " FROM " & KUL.tper & "nakitgc AS nakitgc INNER JOIN"
        SQL_cumle = SQL_cumle & " " & KUL.tfrm & "cari AS cari ON nakitgc.a_cari_id = cari.a_id"
        SQL_cumle = SQL_cumle & " WHERE "
        SQL_cumle = SQL_cumle & " (nakitgc.a_tur = 24 OR nakitgc.a_tur = 23)"
        SQL_cumle = SQL_cumle & " AND (nakitgc.a_tarih <= N'" & Tirnak_Duzelt(TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "')"
        SQL_cumle = SQL_cumle & CARI_HTUR & CARI_HGRP & CARI_BAKIYE
        SQL_cumle = SQL_cumle & " GROUP BY cari.a_kod, nakitgc.a_cari_id"
        ' The code range is applied in HAVING on the grouped code, and only when both ends are
        ' filled; one empty end means no range at all.
        If HL_LISTE1.T_Kod.Text <> "" And HL_LISTE2.T_Kod.Text <> "" Then
            SQL_cumle = SQL_cumle & " HAVING (cari.a_kod BETWEEN N'" & Tirnak_Duzelt(HL_LISTE1.T_Kod.Text) & "' AND N'" & Tirnak_Duzelt(HL_LISTE2.T_Kod.Text) & "')"
        End If
        veri_tablosu = SQL_TABLO(SQL_cumle, "T", False, False, False)
        If veri_tablosu.Rows.Count > 0 Then
            For IND = 0 To veri_tablosu.Rows.Count - 1
                ' Example: Borc 1500 and Alacak 2000 give -500. The second branch then sets "A"
                ' and "Alacak", flips the value to 500, and names the other side "Borç".
                Bakiye = NULD(veri_tablosu, IND, "Borc") - NULD(veri_tablosu, IND, "Alacak")
                If Bakiye > 0 Then
                    Ust_Bakiye_BA = "B"
                    Ust_Bakiye_BAyazi = "Borç"
                    Alt_Bakiye_BAyazi = "Alacak"
                End If
                If Bakiye < 0 Then
                    Ust_Bakiye_BA = "A"
                    Ust_Bakiye_BAyazi = "Alacak"
                    Alt_Bakiye_BAyazi = "Borç"
                    Bakiye = Bakiye * -1
                End If
                ' The three tests cover positive, negative and zero. Together they overwrite the
                ' side variables on every row, so values never carry over from the previous
                ' customer.
                If Bakiye = 0 Then
                    Ust_Bakiye_BA = ""
                    Ust_Bakiye_BAyazi = ""
                    Alt_Bakiye_BAyazi = ""
                End If
                Bakiye_yazi = Val(Bakiye)
                Bakiye_yazi = kurus(Bakiye_yazi, 2)
                ' Str puts a leading space before positive numbers and Trim removes it. The text
                ' form goes to Bakiye_yazi, while the numeric form goes to h_bakiye.
                Bakiye_yazi1 = SOKU(Trim(Str(Bakiye_yazi)), "", "")
                ' With "B" selected, credit rows are skipped; with "A", debit rows are skipped.
                ' Zero balances have an empty side and are always kept, and "Tümü" keeps
                ' everything.
                If ComboBox1.Text = "B" Then
                    If Ust_Bakiye_BA = "A" Then
                        GoTo devam1
                    End If
                ElseIf ComboBox1.Text = "A" Then
                    If Ust_Bakiye_BA = "B" Then
                        GoTo devam1
                    End If
                End If
                SQL_cumle = ""
                SQL_cumle = "INSERT INTO tbl_gmutabakatliste"
                SQL_cumle = SQL_cumle & " ("
                SQL_cumle = SQL_cumle & " a_user, a_cariid, a_borc, a_alacak, h_bakiye, h_bakiyetur, Ust_Bakiye_BA, Alt_Bakiye_BA, Bakiye_yazi)"
                SQL_cumle = SQL_cumle & " VALUES ("
                SQL_cumle = SQL_cumle & " " & Val(KUL.KOD) & ", "
                SQL_cumle = SQL_cumle & " " & NULN(veri_tablosu, IND, "a_cari_id") & ", "
                SQL_cumle = SQL_cumle & " " & NULD(veri_tablosu, IND, "Borc") & ", "
                SQL_cumle = SQL_cumle & " " & NULD(veri_tablosu, IND, "Alacak") & ", "
                SQL_cumle = SQL_cumle & " " & Bakiye_yazi & ", "
                ' Values are positional. The B/A letter lands in h_bakiyetur, the upper side word
                ' in Ust_Bakiye_BA, and the opposite side word in Alt_Bakiye_BA.
                SQL_cumle = SQL_cumle & " N'" & Ust_Bakiye_BA & "', "
                SQL_cumle = SQL_cumle & " N'" & Ust_Bakiye_BAyazi & "', "
                SQL_cumle = SQL_cumle & " N'" & Alt_Bakiye_BAyazi & "', "
                SQL_cumle = SQL_cumle & " N'" & Bakiye_yazi1 & "' "
                SQL_cumle = SQL_cumle & " )"
                Call SQL_KOS(SQL_cumle, False)
' Skipped rows jump here, so they never reach tbl_gmutabakatliste and never appear in the report.
devam1:
            Next
        End If
        '
        'Text1'te ' (apostrof) işareti var ise raporda sorun yapıyor. Onun için ' işareti değiştirilerek kayıt yapılmalı. '   '
        '
        TextBox1.Text = TextBox1.Text.Replace("'", "´") ' köşeli değil 'dir.
        '
        'Sonra asıl işlem olan rapor için sql sorgusu yazılır. 
        '
        SQL_cumle = ""
        ' The customer list comes only from this user's temporary rows. The inner join drops
        ' customers with no qualifying movements.
        SQL_cumle = SQL_cumle & "SELECT cari.a_id, cari.a_kod, cari.a_adi, cari.a_aadi, cari.a_ilgili, cari.a_unvan1, cari.a_unvan2, cari.a_fadres1, cari.a_fadres2, cari.a_fadres3, cari.a_ftel, cari.a_ffax, "
        SQL_cumle = SQL_cumle & " cari.a_fgsm, cari.a_fsehir, cari.a_femail, cari.a_fweb, cari.a_vn, cari.a_vd, cari.a_htur, cari.a_hgrp, cari.a_ack, cari.a_barkod, cari.a_abakiye, cari.a_bbakiye, "
        SQL_cumle = SQL_cumle & " cari.a_bakiye, cari.a_bakiyetur, cari.a_fistel1, cari.a_fistel2, cari.a_fgsm2, tbl_firma.a_id AS fid, tbl_firma.a_kod AS fkod, tbl_firma.a_adi AS fadi, "
        SQL_cumle = SQL_cumle & " tbl_firma.a_fadres1 AS fadres1, tbl_firma.a_fadres2 AS fadres2, tbl_firma.a_fadres3 AS fadres3, tbl_firma.a_ftel AS ftel, tbl_firma.a_ffax AS ffax, "
        ' The cutoff date and the footer notes are passed as constant columns, so every report row
        ' carries them.
        SQL_cumle = SQL_cumle & " tbl_firma.a_fvd AS fvd, tbl_firma.a_fvn AS fvn, N'" & Tirnak_Duzelt(Ttextbox1.TextBox1.Text) & "' AS h_tarih, N'" & TextBox1.Text & "' AS Alt_Notlar, tbl_gmutabakatliste.h_bakiye, tbl_gmutabakatliste.h_bakiyetur, "
        SQL_cumle = SQL_cumle & " tbl_gmutabakatliste.Bakiye_yazi AS h_ybakiye, tbl_gmutabakatliste.Ust_Bakiye_BA, tbl_gmutabakatliste.Alt_Bakiye_BA"
        SQL_cumle = SQL_cumle & " FROM " & KUL.tfrm & "cari AS cari INNER JOIN"
        ' tbl_firma is cross joined but limited to one id in WHERE. Each customer row therefore
        ' receives the same firm header fields.
        SQL_cumle = SQL_cumle & " tbl_gmutabakatliste ON cari.a_id = tbl_gmutabakatliste.a_cariid CROSS JOIN"
        SQL_cumle = SQL_cumle & " tbl_firma"
        SQL_cumle = SQL_cumle & " WHERE (tbl_firma.a_id = " & Val(KUL.FIRMA) & ") AND (tbl_gmutabakatliste.a_user = " & Val(KUL.KOD) & ")"
        veri_tablosu = SQL_TABLO(SQL_cumle, "VERI", True, True, True)
        ' The viewer takes the finished DataTable through R_VERI, and R_SQL is left empty.
        Dim FORM_RAPOR As New FR_Goster
        FORM_RAPOR.R_TUR = "DATA"
        FORM_RAPOR.R_DOSYA = "r_cmuta.frx"
        FORM_RAPOR.R_VERI = veri_tablosu
        FORM_RAPOR.R_SQL = ""
        FORM_RAPOR.MdiParent = F_ANA
        FORM_RAPOR.Show()
        '
        FARE(Me, 0)
        Ttextbox1.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim SECILEN_DEGER As New CARIHT
        ' KOD is cleared before opening, so an empty KOD after the dialog closes means nothing was
        ' picked and the current text is kept.
        SECILEN_DEGER.KOD = ""
        SECILEN_DEGER.ShowDialog()
        If SECILEN_DEGER.KOD <> "" Then Tmetin1.Metin.Text = SECILEN_DEGER.KOD
        ' The dialog is disposed only after KOD has been read from it.
        SECILEN_DEGER.Dispose()
        Tmetin1.Metin.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim SECILEN_DEGER As New CARIHG
        ' Same pattern as the type picker, but this one fills the group filter box used by
        ' CARI_HGRP.
        SECILEN_DEGER.KOD = ""
        SECILEN_DEGER.ShowDialog()
        If SECILEN_DEGER.KOD <> "" Then Tmetin2.Metin.Text = SECILEN_DEGER.KOD
        SECILEN_DEGER.Dispose()
        Tmetin2.Metin.Focus()
    End Sub
End Class
