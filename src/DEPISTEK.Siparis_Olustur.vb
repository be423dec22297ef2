' Creates purchase orders from the stock rows in XGrid2 and handles the menu items and buttons
' around that screen. For each grid row, the order handler finds the most recent stock movement of
' type 17 or 54 for that stock in the user's warehouse. It takes that movement's account as the
' supplier and records it twice: in the row's a_sipcari cell and in tbl_gsmik under the user code.
' It then reads the distinct accounts back from tbl_gsmik and, for each one, inserts a sipmas
' header, one sipdet line per matching grid row, and finally the header totals. The remaining
' handlers show or hide GroupBox panels stretched over Panel6, open the stock movement form for
' the selected row, or reload the order list.
Imports eyaz.eyazdll4
Partial Public Class DEPISTEK
    Inherits System.Windows.Forms.Form

    Private Sub OtomatikVerilenSipaişOluşturToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OtomatikVerilenSipaişOluşturToolStripMenuItem.Click
        '.Seçilen Stoklara Göre Cariden Sipariş Dışarıdan verie Siparişler oluşturulur
        Dim TXT As String = ""
        Dim TBL_SIPCAR As New DataTable
        Dim M_ID As Int64 = 0
        Dim M_Fno As Int64 = 0
        Dim L As Int64 = 0
        Dim A As Int64 = 0
        Dim TBL_CARI As New DataTable
        Dim T_SIP_TUTAR As Double = 0
        Dim T_SIP_KDV As Double = 0
        Dim T_SIP_ISKNT As Double = 0
        Dim ToplamKdv As Double = 0
        Dim SBILGI As New STOK_BILGI
        ' An empty grid is rejected here, before any row is deleted or inserted.
        If (XGrid2.Rows.Count - 1) < 0 Then
            SORU("Uyarı", "Siparişin verileceği Stok seçilmemiş !", "T")
            TextBox9.Focus()
            Exit Sub
        End If

        Call FARE(Me, 1)

        ' Clears this user's earlier scratch rows, because the grouping query further down reads
        ' every tbl_gsmik row for the user and leftovers would produce extra orders.
        TXT = ""
        TXT = "DELETE "
        TXT = TXT & vbCrLf & " FROM tbl_gsmik"
        TXT = TXT & vbCrLf & " WHERE a_user = " & Val(KUL.KOD) & ""
        SQL_KOS(TXT, False)

        For L = 0 To (XGrid2.Rows.Count - 1)
            TXT = ""
            TXT = "SELECT TOP 1 DET.a_tur, DET.a_ambar_id, DET.a_tarih, DET.a_cari_id, DET.a_stok_id, CAR.a_kod, CAR.a_adi"
            TXT = TXT & vbCrLf & " FROM "
            TXT = TXT & vbCrLf & " " & KUL.tper & "stkhdet AS DET INNER JOIN"
            TXT = TXT & vbCrLf & " " & KUL.tfrm & "cari AS CAR ON DET.a_cari_id = CAR.a_id"

            ' TOP 1 combined with ORDER BY a_tarih DESC keeps only the newest movement for this
            ' stock and warehouse, so the supplier used last wins.
            TXT = TXT & vbCrLf & " WHERE (DET.a_tur IN (17, 54)) AND (DET.a_stok_id = " & NULN(XGrid2, L, "a_stok_id") & ") AND (DET.a_ambar_id = " & KUL.ID_DEPO & ")"
            TXT = TXT & vbCrLf & " ORDER BY DET.a_tarih DESC"
            TBL_SIPCAR = SQL_TABLO(TXT, "T", False, False, False)

            ' When the lookup gives 0, the row is assigned account id 1, both in the grid and in
            ' tbl_gsmik, so every row still lands in some order.
            If NULN(TBL_SIPCAR, 0, "a_cari_id") = 0 Then
                XGrid2.GridView1.SetRowCellValue(L, "a_sipcari", 1)
                TXT = "INSERT INTO tbl_gsmik (a_user, a_id)"
                TXT = TXT & vbCrLf & " VALUES "
                TXT = TXT & vbCrLf & " ("
                TXT = TXT & vbCrLf & " " & Val(KUL.KOD) & " ,"
                TXT = TXT & vbCrLf & " " & 1 & " "
                TXT = TXT & vbCrLf & " )"
                SQL_KOS(TXT, False)
            Else
                ' The a_sipcari cell and the tbl_gsmik row must hold the same id, since the line
                ' loop matches grid rows to orders through a_sipcari. Example: three rows
                ' resolving to 7, 7 and 0 store 7, 7 and 1, giving two orders.
                XGrid2.GridView1.SetRowCellValue(L, "a_sipcari", NULN(TBL_SIPCAR, 0, "a_cari_id"))
                TXT = "INSERT INTO tbl_gsmik (a_user, a_id)"
                TXT = TXT & vbCrLf & " VALUES "
                TXT = TXT & vbCrLf & " ("
                TXT = TXT & vbCrLf & " " & Val(KUL.KOD) & " ,"
                TXT = TXT & vbCrLf & " " & NULN(TBL_SIPCAR, 0, "a_cari_id") & " "
                TXT = TXT & vbCrLf & " )"
                SQL_KOS(TXT, False)
            End If

        Next L

        Call FARE(Me, 0)

        TXT = ""
        TXT = "SELECT a_id"
        TXT = TXT & vbCrLf & " FROM tbl_gsmik"
        TXT = TXT & vbCrLf & " WHERE a_user = " & Val(KUL.KOD) & ""
        ' GROUP BY collapses the repeated inserts made for rows that share a supplier, so each
        ' account yields one order.
        TXT = TXT & vbCrLf & " GROUP BY a_id "
        TBL_SIPCAR = SQL_TABLO(TXT, "T", False, False, False)

        For L = 0 To TBL_SIPCAR.Rows.Count - 1

            M_ID = 34 'Sipariş Fiş
            ' The number returned here becomes the header's a_id, a_kod and a_bno and each line's
            ' a_id. The later update finds the header again through the pair (a_tur, a_id).
            M_Fno = TSAY.MAX_FIS_SIP(M_ID, 1, "")

            ' The header is written with zero totals because its lines do not exist yet; the
            ' totals are filled in by the update after the line loop.
            TXT = ""
            TXT = "INSERT INTO " & KUL.tper & "sipmas"
            TXT = TXT & vbCrLf & " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
            TXT = TXT & vbCrLf & " Select "

            TXT = TXT & vbCrLf & " " & M_ID & " as a_tur,"
            TXT = TXT & vbCrLf & " " & M_Fno & " as a_id,"
            TXT = TXT & vbCrLf & " N'" & M_Fno & "' as a_kod,"
            TXT = TXT & vbCrLf & " N'" & M_Fno & "' as a_bno,"
            TXT = TXT & vbCrLf & " N'" & "Toplu Otomatik Sipariş" & "' as a_ack,"
            ' Order and delivery dates are both set to today's date after TR2UK conversion. The
            ' creation and modification stamps come from Date.Now.
            TXT = TXT & vbCrLf & " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_tarih,"
            TXT = TXT & vbCrLf & " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_teslim,"
            TXT = TXT & vbCrLf & " " & NULN(TBL_SIPCAR, L, "a_id") & " as a_cari_id,"
            TXT = TXT & vbCrLf & " " & KUL.ID_DEPO & " as a_ambar_id,"
            TXT = TXT & vbCrLf & " " & 0 & " as a_giskonto,"
            TXT = TXT & vbCrLf & " " & 0 & " as a_isktop,"
            TXT = TXT & vbCrLf & " " & 0 & " as a_kdvtop,"
            TXT = TXT & vbCrLf & " " & 0 & " as a_tuttop,"
            TXT = TXT & vbCrLf & " " & KUL.KOD & " as a_cuser,"
            TXT = TXT & vbCrLf & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            TXT = TXT & vbCrLf & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            TXT = TXT & vbCrLf & " " & KUL.KOD & " as a_muser,"
            TXT = TXT & vbCrLf & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            TXT = TXT & vbCrLf & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            TXT = TXT & vbCrLf & " " & 0 & " as a_bloke,"
            TXT = TXT & vbCrLf & " " & 0 & " as a_kesin;"

            SQL_KOS(TXT, False)

            ' Totals are reset for each order so that sums from the previous account do not carry
            ' over.
            T_SIP_TUTAR = 0
            T_SIP_KDV = 0
            T_SIP_ISKNT = 0
            ' Every grid row is scanned once per account, and only rows whose a_sipcari equals
            ' this account become lines of the current order.
            For A = 0 To (XGrid2.Rows.Count - 1)
                If NULN(TBL_SIPCAR, L, "a_id") = NULN(XGrid2, A, "a_sipcari") Then
                    SBILGI = New STOK_BILGI
                    SBILGI.BUL(NULN(XGrid2, A, "a_stok_id"))

                    ' VAT is quantity × price × rate / 100. Example: a_kalan 10 and a_fiyat 5 give
                    ' 50; with S08_sakdvor 18 that is 50 / 100 × 18 = 9.
                    ToplamKdv = NULD(XGrid2, A, "a_kalan") * NULD(XGrid2, A, "a_fiyat")
                    ToplamKdv = (ToplamKdv / 100) * SBILGI.SKART.S08_sakdvor

                    TXT = ""
                    TXT = "INSERT INTO " & KUL.tper & "sipdet"
                    TXT = TXT & vbCrLf & " (a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_tel, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy) "
                    TXT = TXT & vbCrLf & " Select "

                    TXT = TXT & vbCrLf & " " & M_ID & " as a_tur,"
                    TXT = TXT & vbCrLf & " " & M_Fno & " as a_id,"
                    ' The line number is the grid row index, so an order built from rows 0 and 2
                    ' gets line numbers 0 and 2.
                    TXT = TXT & vbCrLf & " " & A & " as a_sira,"
                    TXT = TXT & vbCrLf & " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_tarih,"
                    TXT = TXT & vbCrLf & " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_teslim,"
                    TXT = TXT & vbCrLf & " " & NULN(TBL_SIPCAR, L, "a_id") & " as a_cari_id,"
                    TXT = TXT & vbCrLf & " " & NULN(XGrid2, A, "a_stok_id") & " as a_stok_id,"
                    TXT = TXT & vbCrLf & " " & KUL.ID_DEPO & " as a_ambar_id,"
                    TXT = TXT & vbCrLf & " " & NULD(XGrid2, A, "a_kalan") & " as a_mik,"
                    TXT = TXT & vbCrLf & " " & 0 & " as a_kapamik,"
                    TXT = TXT & vbCrLf & " " & NULD(XGrid2, A, "a_fiyat") & " as a_brmfiy,"
                    TXT = TXT & vbCrLf & " " & SBILGI.SKART.S08_sakdvor & " as a_kdv,"
                    TXT = TXT & vbCrLf & " " & ToplamKdv & " as a_kdvtut,"
                    TXT = TXT & vbCrLf & " " & 0 & " as a_isk,"
                    TXT = TXT & vbCrLf & " " & 0 & " as a_isktut,"
                    ' The line total is the net amount plus VAT; in the example above, 50 + 9 =
                    ' 59.
                    TXT = TXT & vbCrLf & " " & (NULD(XGrid2, A, "a_kalan") * NULD(XGrid2, A, "a_fiyat")) + ToplamKdv & " as a_tutar,"
                    TXT = TXT & vbCrLf & " N'" & "" & "' as a_tel,"
                    ' Apostrophes are doubled so the quoted SQL literal stays intact; the unit
                    ' name below is handled the same way.
                    TXT = TXT & vbCrLf & " N'" & "Otomatik " & Replace(GG_Combo.Text, "'", "''") & "' as a_ack,"
                    TXT = TXT & vbCrLf & " " & 0 & " as a_bloke,"
                    TXT = TXT & vbCrLf & " " & 0 & " as a_kesin,"
                    TXT = TXT & vbCrLf & " N'" & Replace(SBILGI.SKART.S03_birim, "'", "''") & "' as sbrm,"
                    ' With a factor of 1, the sales-unit quantity and price equal a_kalan and
                    ' a_fiyat unchanged.
                    TXT = TXT & vbCrLf & " " & 1 & " as a_sbrmcrp,"
                    TXT = TXT & vbCrLf & " " & NULD(XGrid2, A, "a_kalan") & " as a_sbrmmik,"
                    TXT = TXT & vbCrLf & " " & NULD(XGrid2, A, "a_fiyat") & " as a_sbrmfiy"

                    SQL_KOS(TXT, False)

                    ' These sums mirror a_tutar and a_kdvtut line by line. The discount stays 0
                    ' because every line is written with a_isk and a_isktut at 0.
                    T_SIP_TUTAR = T_SIP_TUTAR + ((NULD(XGrid2, A, "a_kalan")) * NULD(XGrid2, A, "a_fiyat")) + ToplamKdv
                    T_SIP_KDV = T_SIP_KDV + ToplamKdv
                    T_SIP_ISKNT = T_SIP_ISKNT + 0
                End If
            Next A


            ' Writes the accumulated sums into the header created earlier for this account,
            ' completing the header–lines–totals sequence for one order.
            TXT = ""
            TXT = "Update " & KUL.tper & "sipmas"
            TXT = TXT & vbCrLf & " SET a_tuttop = " & T_SIP_TUTAR & ""
            TXT = TXT & vbCrLf & " , a_isktop = " & T_SIP_ISKNT & ""
            TXT = TXT & vbCrLf & " , a_kdvtop = " & T_SIP_KDV & ""
            TXT = TXT & vbCrLf & " WHERE (a_tur = " & M_ID & ") AND (a_id = " & M_Fno & ")"

            SQL_KOS(TXT, False)

        Next L

        ' Shown once, after every account has been processed.
        SORU("Bilgi", "Verilen sipariş kaydı oluşturuldu", "T")
        TextBox9.Focus()

    End Sub
    Private Sub VerilenSiparişOluşturToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VerilenSiparişOluşturToolStripMenuItem.Click
        ' Fills Panel6 with the panel and brings it to the front so it covers the other controls;
        ' the other menu handlers do the same with GroupBox5 and GroupBox7.
        GroupBox4.Location = New Point(0, 0)
        GroupBox4.Size = New Size(Panel6.Width, Panel6.Height)
        GroupBox4.Visible = True
        GroupBox4.BringToFront()
    End Sub
    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        ' Hiding the panel is all this button does; no data is changed.
        GroupBox4.Visible = False
    End Sub
    Private Sub BekleyenDepoİstekBelgeleriToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BekleyenDepoİstekBelgeleriToolStripMenuItem.Click
        GroupBox5.Location = New Point(0, 0)
        GroupBox5.Size = New Size(Panel6.Width, Panel6.Height)
        GroupBox5.Visible = True
        GroupBox5.BringToFront()
    End Sub
    Private Sub StokHareketleriToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StokHareketleriToolStripMenuItem.Click
        ' Every property is set before HareketBulGetir is called, so the movement search runs with
        ' this row's stock, a zero account, the FTUR tag and the chosen date.
        F_STOKHRK.Stok_ID = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "a_stok_id")
        F_STOKHRK.Lbl_Stok.Text = NULA(XGrid2, XGrid2.X_Secili_Satir, "a_adi") & " Hareket Kayıtları"
        F_STOKHRK.Cari_ID = 0
        F_STOKHRK.FTUR = Val(FTUR.Tag)
        F_STOKHRK.Tarih = TbTarih3.TextBox1.Text
        F_STOKHRK.Visible = True
        F_STOKHRK.HareketBulGetir()
    End Sub
    Private Sub SiparişHareketleriToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SiparişHareketleriToolStripMenuItem.Click
        GroupBox7.Location = New Point(0, 0)
        GroupBox7.Size = New Size(Panel6.Width, Panel6.Height)
        GroupBox7.Visible = True
        GroupBox7.BringToFront()
    End Sub
    Private Sub SimpleButton4_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton4.Click
        GroupBox5.Visible = False
    End Sub
    Private Sub SimpleButton6_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton6.Click
        GroupBox7.Visible = False
    End Sub
    Private Sub ComboBox21_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox21.SelectedIndexChanged
        ' Reloads the order list whenever the combo selection changes.
        Liste_Siparis()
    End Sub
End Class
