' Handles actions on a saved depot-transfer voucher: moving it to other exit and entry depots and
' branches, repricing selected grid lines, opening lot and price dialogs, and checking lot totals.
' Exit-side records use type 49 and entry-side records use type 50, and both sides share the id in
' K_ID. The depot change first removes the voucher's linked nakitgc rows and reverses their
' account balances. It then posts new account vouchers, moves stock quantities out of the old
' depots and into the new ones, and only then rewrites the depot and branch columns.
Imports DevExpress.XtraGrid.Views.Base

Imports eyaz.eyazdll4

Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps below run in a fixed order. The stock moves read each line's a_ambar_id before the
    ''' UPDATE statements overwrite it, so moving the UPDATEs earlier would take stock out of the
    ''' new depot instead of the old one.
    ''' </summary>
    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        If C_DepoDegis.SelectedValue = G_DepoDegis.SelectedValue Then
            SORU("Uyarı", "Giriş Deposu ve Çıkış Deposu aynı depo olamaz.", "T")
            Exit Sub
        End If

        Dim DT As New DataTable
        Dim S As String = ""
        Dim i As Integer = 0

        Dim _Fis_Tur As Int64 = 0
        Dim _Fis_Id As Int64 = 0
        Dim _Cari_Id As Int64 = 0


        _Fis_Tur = Val(ComboBox2.SelectedValue.ToString)
        _Fis_Id = Val(K_ID.Text)

        ' Val of empty or non-numeric text gives 0, so a record that was never saved stops here
        ' before anything is changed.
        If _Fis_Id = 0 Then
            MKUTU("Kayıt Tamamlanmadan Depo Değiştirilemez.", "T", "Uyarı")
            Exit Sub
        End If

        If MKUTU("Depo, Şube ve Dekont Bilgileri Değiştirilecektir?", "HE", "Uyarı") = XL_Hayir Then Exit Sub

        If XDG2.Rows.Count = 0 Then Exit Sub

        S = ""
        ' Collects every nakitgc row posted by this voucher, matched on a_yertur and a_yerid.
        ' Because of the INNER JOIN, rows whose a_cari_id has no cari record are not returned and
        ' so are not deleted.
        S = "SELECT NGC.a_gc, NGC.a_tur, NGC.a_id, NGC.a_cari_id, NGC.a_yertur, NGC.a_yerid, CAR.a_id AS C_ID, CAR.a_kod AS C_KOD, CAR.a_adi AS C_ADI, NGC.a_mebla"
        S = S + " FROM "
        S = S + " " + KUL.tper + "nakitgc AS NGC INNER JOIN"
        S = S + " " + KUL.tfrm + "cari AS CAR ON NGC.a_cari_id = CAR.a_id"
        S = S + " WHERE (NGC.a_yertur = " & _Fis_Tur & ") AND (NGC.a_yerid = " & _Fis_Id & ")"

        DT = SQL_TABLO(S, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            i = 0
            ' Every voucher row found is deleted and reversed.
            Do While i <= DT.Rows.Count - 1
                S = ""
                S = "DELETE "
                S = S + " FROM " & KUL.tper & "nakitgc "
                ' Each row is deleted by its own a_tur and a_id pair, one statement per row.
                S = S + " WHERE a_tur=" & NULN(DT, i, "a_tur") & " AND a_id=" & NULN(DT, i, "a_id") & ";"

                ' The balance is reversed only when the delete succeeds, so a failed delete leaves
                ' the row and the balance as they were. A "C" row is undone with "A-" and a "G"
                ' row with "B-".
                If SQL_KOS(S) = True Then
                    If NULA(DT, i, "a_gc") = "C" Then BG.cari_guncelle(NULN(DT, i, "a_cari_id"), NULN(DT, i, "a_mebla"), "A-")
                    If NULA(DT, i, "a_gc") = "G" Then BG.cari_guncelle(NULN(DT, i, "a_cari_id"), NULN(DT, i, "a_mebla"), "B-")
                End If

                Select Case NULN(DT, i, "a_tur")
                    Case 23

                    Case 24

                End Select
                i = i + 1
            Loop
        End If

        ' A Tag of 0 means no account was chosen in HL_BorcDegis, so no voucher is posted for that
        ' side. Both new vouchers take their amount from Label29 with a rate of 1, so the amount
        ' and the currency amount are the same.
        If Val(HL_BorcDegis.T_Kod.Tag) <> 0 Then
            Dim f As New eyaz.XCari.XCari_Hesap_Dekontlari
            f.V01_Cari_Id = Val(HL_BorcDegis.T_Kod.Tag)
            f.V02_IslemNosu = ""
            f.V03_BelgeNosu = ""
            f.V04_RefId = 0
            f.V05_Tarihi = TextBox5.Text
            f.V06_Aciklama = TIRNAK_TEM(TextBox9.Text)
            f.V07_Tutar = Val(V_SIL(Label29.Text))
            f.V08_IslemYeri = "CARI"
            f.V09_YerTur = _Fis_Tur
            f.V10_YerId = _Fis_Id
            f.V11_Dovid = 0
            f.V12_Dovkur = 1
            f.V13_Dovtut = Val(V_SIL(Label29.Text))
            f.V14_MasMer = 0
            f.V14_MasYer = 0
            f.V15_SubeId = 0
            f.V16_VadeTarihi = TextBox5.Text
            ' This side is posted as voucher type 24; the HL_AlacakDegis side below is posted as
            ' type 23.
            f.Dekont_Ekle(24)

        End If

        If Val(HL_AlacakDegis.T_Kod.Tag) <> 0 Then
            Dim f As New eyaz.XCari.XCari_Hesap_Dekontlari
            f.V01_Cari_Id = Val(HL_AlacakDegis.T_Kod.Tag)
            f.V02_IslemNosu = ""
            f.V03_BelgeNosu = ""
            f.V04_RefId = 0
            f.V05_Tarihi = TextBox5.Text
            f.V06_Aciklama = TIRNAK_TEM(TextBox9.Text)
            f.V07_Tutar = Val(V_SIL(Label29.Text))
            f.V08_IslemYeri = "CARI"
            f.V09_YerTur = _Fis_Tur
            f.V10_YerId = _Fis_Id
            f.V11_Dovid = 0
            f.V12_Dovkur = 1
            f.V13_Dovtut = Val(V_SIL(Label29.Text))
            f.V14_MasMer = 0
            f.V14_MasYer = 0
            f.V15_SubeId = 0
            f.V16_VadeTarihi = TextBox5.Text
            f.Dekont_Ekle(23)
        End If

        S = ""
        ' The quantity is a_sbrmmik times a_sbrmcrp, so 3 units with a factor of 12 move 36. These
        ' are the entry-side (type 50) lines.
        S = "SELECT  a_stok_id, a_ambar_id, a_sbrmmik * a_sbrmcrp AS a_mik"
        S = S + " FROM " & KUL.tper & "stkhdet"
        S = S + " WHERE"

        S = S + " a_tur =" & 50 & " AND "
        S = S + " a_id  =" & Val(K_ID.Text) & " "

        DT = SQL_TABLO(S, "T", False, False, False)
        For i = 0 To DT.Rows.Count - 1
            ' The quantity is taken out of the line's old depot with "G-" and added to the newly
            ' chosen entry depot with "G+".
            BG.depo_stok_miktar(NULN(DT, i, "a_ambar_id"), NULN(DT, i, "a_stok_id"), NULD(DT, i, "a_mik"), "G-")
            BG.depo_stok_miktar(G_DepoDegis.SelectedValue, NULN(DT, i, "a_stok_id"), NULD(DT, i, "a_mik"), "G+")
        Next


        S = ""
        S = "SELECT  a_stok_id, a_ambar_id, a_sbrmmik * a_sbrmcrp AS a_mik"
        S = S + " FROM " & KUL.tper & "stkhdet"
        S = S + " WHERE"

        S = S + " a_tur =" & 49 & " AND "
        S = S + " a_id  =" & Val(K_ID.Text) & " "

        DT = SQL_TABLO(S, "T", False, False, False)
        For i = 0 To DT.Rows.Count - 1
            ' Exit-side lines (type 49) are moved the same way with "C-" and "C+", into the newly
            ' chosen exit depot.
            BG.depo_stok_miktar(NULN(DT, i, "a_ambar_id"), NULN(DT, i, "a_stok_id"), NULD(DT, i, "a_mik"), "C-")
            BG.depo_stok_miktar(C_DepoDegis.SelectedValue, NULN(DT, i, "a_stok_id"), NULD(DT, i, "a_mik"), "C+")
        Next


        S = ""
        S = "UPDATE " & KUL.tper & "stkhmas"
        S = S + " SET "
        ' The exit header stores the new exit depot in a_ambar_id and the new entry depot in
        ' a_oplan_id.
        S = S + " a_ambar_id =" & C_DepoDegis.SelectedValue & ","
        S = S + " a_oplan_id=" & G_DepoDegis.SelectedValue & ","
        S = S + " a_sube_id  =" & C_SubeDegis.SelectedValue
        S = S + " WHERE a_gc = N'C' and " & " a_tur = 49 AND a_id = " & Val(K_ID.Text) & ""

        If SQL_KOS(S, False) Then
        End If

        S = ""
        S = "UPDATE " & KUL.tper & "stkhdet"
        S = S + " SET "
        S = S + " a_ambar_id =" & C_DepoDegis.SelectedValue & ","
        S = S + " a_sube_id  =" & C_SubeDegis.SelectedValue
        S = S + " WHERE a_gc = N'C' and " & " a_tur = 49 AND a_id = " & Val(K_ID.Text) & ""

        ' The result of this update is not checked, and the process continues whether or not it
        ' succeeds.
        SQL_KOS(S, False)


        S = ""
        S = "UPDATE " & KUL.tper & "stkhmas"
        S = S + " SET "
        ' The entry-side header and lines (a_gc 'G', type 50) get the entry depot and entry
        ' branch.
        S = S + " a_ambar_id =" & G_DepoDegis.SelectedValue & ","
        S = S + " a_sube_id  =" & G_SubeDegis.SelectedValue
        S = S + " WHERE a_gc = N'G' and " & " a_tur = 50 AND a_id = " & Val(K_ID.Text) & ""

        If SQL_KOS(S, False) Then
        End If

        S = ""
        S = "UPDATE " & KUL.tper & "stkhdet"
        S = S + " SET "
        S = S + " a_ambar_id =" & G_DepoDegis.SelectedValue & ","
        S = S + " a_sube_id  =" & G_SubeDegis.SelectedValue
        S = S + " WHERE a_gc = N'G' and " & " a_tur = 50 AND a_id = " & Val(K_ID.Text) & ""

        SQL_KOS(S, False)

        MKUTU("Depo , Şube ve Dekont Biglileri Güncellendi", "T", "Bilgi")

        ' After the success message the panel is hidden, and the Button8 and Button2 click
        ' handlers run in that order.
        Panel7.Visible = False
        Button8.PerformClick()
        Button2.PerformClick()


    End Sub
    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        ' Opens STOK_FIYGUN on this voucher's lines in stkhdet, passing the voucher type, id and
        ' date.
        Dim F_Goster As New STOK_FIYGUN
        F_Goster.Etur = Val(ComboBox2.SelectedValue.ToString)
        F_Goster.Eid = Val(K_ID.Text)
        F_Goster.ETabloAdi = KUL.tper + "stkhdet"
        F_Goster.ETarih = TextBox5.Text
        F_Goster.ShowDialog()
    End Sub

    Private Sub MenuItem6_Click(sender As Object, e As EventArgs) Handles MenuItem6.Click
        Dim i As Integer = 0
        Dim s As String = ""
        Dim D As New DataTable
        Dim boa As Double = 0
        Dim SATES As String = ""
        Dim SATIRES() As String

        If MKUTU("Seçilen Satırların Birim Fiyatı " & ComboBox4.Text & " Fiyatı İle Değiştirilecektir", "HE", "Uyarı") = XL_Hayir Then Exit Sub

        FARE(Me, 1)

        ' The indices of the selected rows are joined into a comma list. The trailing comma leaves
        ' an empty last element, which the loop below skips.
        For i = 0 To XDG2.Rows.Count - 1
            If XDG2.X_IsRowSelected(i) = True Then
                SATES = SATES & i & ","
            End If
        Next

        SATIRES = SATES.Split(",")

        For i = 0 To SATIRES.Length - 1
            If SATIRES(i) <> "" Then
                ' The price index is ComboBox4.SelectedIndex minus 1. Str puts a leading space
                ' before non-negative numbers and Trim removes it, so index 3 becomes "2". The
                ' price looked up by stock code and voucher date replaces sbrmfiy.
                boa = FIYAT_BUL_X(Trim(Str(ComboBox4.SelectedIndex - 1)), NULA(XDG2, Val(SATIRES(i)), "skod"), "", TextBox5.Text, -1)
                XDG2.GridView1.SetRowCellValue(Val(SATIRES(i)), "sbrmfiy", boa)
            End If
        Next

        FARE(Me, 0)
        MKUTU("Satır Fiyatları Güncellendi", "T", "Uyarı")

    End Sub

    Private Sub SimpleButton10_Click(sender As Object, e As EventArgs) Handles SimpleButton10.Click
        ' Nothing happens for an unsaved record or when the current row has no stock id.
        If KKON.Text = X_YENI_KAYIT Then Exit Sub
        If NULN(XDG2, XDG2.CurrentCell.RowIndex, "sid") = 0 Then Exit Sub

        Dim F_GET As New STOK_LOT_CIK
        F_GET.WindowState = FormWindowState.Normal
        F_GET.StartPosition = FormStartPosition.CenterScreen
        F_GET.L_Depo.Text = CDEPO.Text
        F_GET.LOT_Depo_Cik = Val(CDEPO.SelectedValue)
        F_GET.LOT_Depo_Gir = Val(GDEPO.SelectedValue)
        ' Lots are tied to the exit side (type 49), the voucher id and the line's sira. Both
        ' depots are passed to the dialog.
        F_GET.LOT_Fis_Tur = 49
        F_GET.LOT_Fis_Id = Val(K_ID.Text)
        F_GET.LOT_Fis_Sira = NULN(XDG2, XDG2.CurrentCell.RowIndex, "sira")
        F_GET.LOT_Stok_Id = NULN(XDG2, XDG2.CurrentCell.RowIndex, "sid")
        F_GET.LOT_Stok_Kodu = NULA(XDG2, XDG2.CurrentCell.RowIndex, "skod")
        F_GET.LOT_Stok_Adi = NULA(XDG2, XDG2.CurrentCell.RowIndex, "sadi")
        F_GET.LOT_Stok_Miktar = NULD(XDG2, XDG2.CurrentCell.RowIndex, "smik")
        F_GET.DGV2.Focus()
        F_GET.ShowDialog()
        XDG2.Focus()
    End Sub

    ''' <summary>
    ''' Returns True at the first lot-tracked row (a_selo not 0) whose smik differs from the summed
    ''' a_cikan of its stokparti rows, after naming that stock in a message. E.g. smik 10 with lot
    ''' exits totalling 8 returns True. False means every lot-tracked row matched.
    ''' </summary>
    Function Seri_Lot_Transfer_Hata() As Boolean
        Dim ff As Integer = 0
        Dim dtt As New DataTable
        Dim sqls As String = ""
        Dim d_mik As Double = 0

        For ff = 0 To XDG2.RowCount - 1
            If XDG2.X_NULN(ff, "a_selo") <> 0 Then

                sqls = ""
                sqls = "SELECT SUM(a_giren) AS G, SUM(a_cikan) AS C"
                sqls = sqls & " FROM " & KUL.tfrm & "stokparti"
                ' Rows are matched by type 49, voucher id, line sira and stock id, so lots from
                ' other lines or vouchers are not counted.
                sqls = sqls & " WHERE (a_tur = 49) AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & XDG2.X_NULA(ff, "sira") & ") AND (a_stok_id = " & XDG2.X_NULN(ff, "sid") & ")"
                dtt = SQL_TABLO_2005(B_SQL, sqls, "T", False, False, False, False)

                If NULD(XDG2, ff, "smik") <> NULD(dtt, 0, "C") Then
                    MKUTU("Seri Lot Uyumsuzlğu Olan Stoklar Var : " & vbCrLf & "Stok Kodu : " & XDG2.X_NULA(ff, "skod") & vbCrLf & "Stok Adı : " & XDG2.X_NULA(ff, "sadi") & vbCrLf & "Lütfen kontrol ediniz. ", "T", "Uyarı")
                    Return True
                End If

            End If
        Next

        Return False
    End Function

    Private Sub XDG2_XGrid_CellValueChanging(sender As Object, e As CellValueChangedEventArgs) Handles XDG2.XGrid_CellValueChanging
        Dim S As String
        Dim DX As New DataTable
        Dim sCOL As String = ""
        Dim s_sira As Integer = 0

        sCOL = e.Column.Name
        s_sira = XDG2.Sec_Sat()

        ' Only lines whose a_reftur is "RBK" are affected here. For them, skod, sbrmmik and
        ' sabirim cannot be edited directly.
        If XDG2.X_NULA(s_sira, "a_reftur") = "RBK" Then
            If sCOL = "skod" Or sCOL = "sbrmmik" Or sCOL = "sabirim" Then XDG2.GridView1.HideEditor()

            ' A quantity on these lines is changed only through the STOK_RBK_GC dialog, which is
            ' prepared with the line's stock id and the entry depot.
            If sCOL = "sbrmmik" Then
                Dim FRM_GET As New STOK_RBK_GC
                With FRM_GET
                    .E_Tur = 49
                    .E_Id = Val(K_ID.Text)
                    .E_Sira = XDG2.X_NULN(s_sira, "sira")
                    .E_DepoId = Val(Trim(GDEPO.SelectedValue.ToString))
                    .E_MODUL = "DPTRANS"
                    .Hazirlan(XDG2.X_NULN(s_sira, "sid"))

                    S = ""
                    S = "SELECT a_asorti_id, a_asorti_mik"
                    S = S + " FROM " & KUL.tper & "stkhdet"
                    ' The assortment id and quantity are read from the saved stkhdet line for this
                    ' sira, taking the first returned row.
                    S = S + " WHERE a_tur=" & 49 & " AND a_id=" & Val(K_ID.Text)
                    S = S + " AND a_sira=" & NULN(XDG2, s_sira, "sira")

                    DX = SQL_TABLO(S, "T", False, False, False)
                    .E_Asorti_Id = NULN(DX, 0, "a_asorti_id")
                    .E_Asorti_Miktar = NULN(DX, 0, "a_asorti_mik")

                    .ShowDialog()

                    ' Tag "1" means the dialog was confirmed. SW stays True only while these cells
                    ' are written and the totals are recalculated. smik becomes T_MIK times
                    ' sbrmcarp, so 5 × 12 = 60.
                    If .Tag = "1" Then
                        SW = True
                        XDG2.GridView1.SetRowCellValue(s_sira, "sbrmmik", .T_MIK)
                        XDG2.GridView1.SetRowCellValue(s_sira, "smik", .T_MIK * XDG2.X_NULD(s_sira, "sbrmcarp"))
                        T_TOPLAM_HESAPLA()
                        T_kalem_duzelt(e.RowHandle, XDG2.X_NULA(s_sira, "skod"), "skod")
                        SW = False
                    End If

                End With

            End If
        End If
    End Sub
End Class
