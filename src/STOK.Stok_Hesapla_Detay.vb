' Recalculates stored stock quantities and opens the source document behind a stock movement, all
' as part of the STOK form. DGV5_Yukle fills the alternative-stock grid, and detay_ver turns the
' selected movement row into an opened document form through ID_TO_KOD. There are two
' recalculation pairs. stok_hesapla and stok_depo_hesapla total movement lines from stkhdet.
' stok_hesapla_ANA and stok_depo_hesapla_ANA total the stok rows whose a_reftip is 'T' and that
' point at the given stock. Each main routine calls its warehouse routine first and then writes
' a_giren, a_cikan and a_kalan back to the stok row. All SQL is built by concatenation, with table
' prefixes KUL.tfrm and KUL.tper, and runs through SQL_TABLO or SQL_KOS.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports eyaz.eyazdll4

Partial Public Class STOK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads into DGV5 the stocks listed as alternatives of the stock shown on the form.
    ''' Alternatifstok.a_stokal is joined to stok.a_id, so each grid row carries the alternative's
    ''' code, name, unit and three group columns.
    ''' </summary>
    Public Sub DGV5_Yukle()
        Dim Sorgu As String = ""
        Dim tmpx As New DataTable
        Sorgu = "SELECT "
        Sorgu = Sorgu & " " & KUL.tfrm & "Alternatifstok.a_stokid, "
        Sorgu = Sorgu & " " & KUL.tfrm & "Alternatifstok.a_stokal, "
        Sorgu = Sorgu & " " & KUL.tfrm & "stok.a_kod, "
        Sorgu = Sorgu & " " & KUL.tfrm & "stok.a_adi, "
        Sorgu = Sorgu & " " & KUL.tfrm & "stok.a_birim, "
        Sorgu = Sorgu & " " & KUL.tfrm & "stok.a_grup1, "
        Sorgu = Sorgu & " " & KUL.tfrm & "stok.a_grup2, "
        Sorgu = Sorgu & " " & KUL.tfrm & "stok.a_grup3"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "Alternatifstok INNER JOIN"
        Sorgu = Sorgu & " " & KUL.tfrm & "stok ON " & KUL.tfrm & "Alternatifstok.a_stokal = " & KUL.tfrm & "stok.a_id"

        ' Val turns empty or non-numeric K_ID text into 0, so the filter becomes a_stokid = 0
        ' instead of failing.
        Sorgu = Sorgu & " WHERE(" & KUL.tfrm & "Alternatifstok.a_stokid = " & Val(K_ID.Text) & ")"
        tmpx = SQL_TABLO(Sorgu, "t", False, False, False)
        DGV5.DataSource = tmpx
    End Sub
    ''' <summary>
    ''' Looks up a document code by type and id, trying stkhmas, then stkcmas, then stkgmas. A blank
    ''' code from one table moves the search to the next, and if all three are blank the result is
    ''' blank. Every caller in detay_ver uses the returned code to fill the target form's code box.
    ''' </summary>
    Public Function ID_TO_KOD(TUR As Long, ID As Long) As String
        Dim Sorgu As String
        Dim tmp As New DataTable
        Dim pKOD As String

        Sorgu = "SELECT  a_tur, a_id, a_kod"
        Sorgu = Sorgu & " FROM " & KUL.tper & "stkhmas"
        Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
        tmp = SQL_TABLO(Sorgu, "T", False, False, False)
        pKOD = NULA(tmp, 0, "a_kod")
        If pKOD = "" Then
            Sorgu = "SELECT  a_tur, a_id, a_kod"
            Sorgu = Sorgu & " FROM " & KUL.tper & "stkcmas"
            Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
            tmp = SQL_TABLO(Sorgu, "T", False, False, False)
            pKOD = NULA(tmp, 0, "a_kod")
            If pKOD = "" Then
                Sorgu = "SELECT  a_tur, a_id, a_kod"
                Sorgu = Sorgu & " FROM " & KUL.tper & "stkgmas"
                Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
                tmp = SQL_TABLO(Sorgu, "T", False, False, False)
                pKOD = NULA(tmp, 0, "a_kod")
            End If
        End If
        Return pKOD
    End Function
    ''' <summary>
    ''' Opens the document a stock movement came from. ID, type and date are taken from the current
    ''' row of DGV2 on TabPage15 or XGrid2 on TabPage16; the date column is "Tarih" in one grid and
    ''' "a_tarih" in the other. On any other tab TUR and ID stay 0, and the check below ends the
    ''' call.
    ''' </summary>
    Public Sub detay_ver()
        Dim TUR As Long
        Dim ID As Long
        Dim KOD As String
        Dim TARIH As String = ""
        Dim sela As String = TabControl3.SelectedTab.Name
        Select Case sela
            Case "TabPage15"
                If DGV2.RowCount = 0 Then Exit Sub
                ID = NULN(DGV2, DGV2.CurrentCell.RowIndex, "a_id")
                TUR = NULN(DGV2, DGV2.CurrentCell.RowIndex, "a_tur")
                TARIH = NULA(DGV2, DGV2.CurrentCell.RowIndex, "Tarih")
            Case "TabPage16"
                If XGrid2.RowCount = 0 Then Exit Sub
                ID = NULN(XGrid2, XGrid2.CurrentCell.RowIndex, "a_id")
                TUR = NULN(XGrid2, XGrid2.CurrentCell.RowIndex, "a_tur")
                TARIH = NULA(XGrid2, XGrid2.CurrentCell.RowIndex, "a_tarih")

        End Select

        ' A row missing either its type or its id cannot be mapped to a form or a code, so nothing
        ' opens.
        If TUR = 0 Or ID = 0 Then Exit Sub

        ' Each branch checks a menu permission for KUL.KOD and shows a warning when it is missing.
        ' Otherwise it opens the matching form as an MDI child of F_ANA, shows it before filling
        ' its controls, and fills the code and a one-day date range. It then clicks Button2 before
        ' Button4.
        Select Case TUR
            ' Types 49 and 50 open the transfer form. stok_hesapla leaves these two types out of
            ' the stock total, while stok_depo_hesapla counts them per warehouse.
            Case 49, 50
                If Menuye_Yetkili_mi("MenuItem50", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Depo Transfer Fişi Formuna Yetkiniz Yok.", "T")
                    Exit Sub
                End If
                Dim Frm3 As New DEPO_TRANS
                Frm3.MdiParent = F_ANA
                Frm3.Show()
                Frm3.TextBox1.Text = TARIH ' deniyor


                Frm3.TextBox2.Text = TARIH ' deniyor
                ' The transfer form is narrowed to this stock by passing its name, its code and,
                ' in T_Kod.Tag, its numeric id from K_ID.
                Frm3.STOK.T_Adi.Text = Me.TextBox2.Text
                Frm3.STOK.T_Kod.Text = Me.TextBox1.Text

                Frm3.STOK.T_Kod.Tag = Val(K_ID.Text)


                ' Unlike the other branches, this one clicks both buttons even when ID_TO_KOD
                ' returns a blank code.
                KOD = ID_TO_KOD(TUR, ID)
                Frm3.TextBox4.Text = KOD
                Frm3.Button2.PerformClick()
                Frm3.Button4.PerformClick()


            Case 43, 44, 69, 98
                If Menuye_Yetkili_mi("MenuItem14", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Alış İrsaliyesi Formuna Yetkiniz Yok.", "T")
                    Exit Sub
                End If

                Dim Frm14 As New IRSALIYE_AL
                Frm14.MdiParent = F_ANA
                Frm14.Show()
                ' The type selector is cleared before TUR is selected, so the search starts from
                ' just the row's type rather than adding to earlier picks.
                Frm14.CbMs1.X_Temizle()
                Frm14.CbMs1.X_Sec(TUR, True)
                KOD = ID_TO_KOD(TUR, ID)
                ' With a blank code the form stays open, but its fields are not filled and no
                ' search runs.
                If Trim(KOD) <> "" Then
                    Frm14.TextBox4.Text = KOD
                    Frm14.TextBox1.Text = TARIH
                    Frm14.TextBox2.Text = TARIH
                    Frm14.Button2.PerformClick()
                    Frm14.Button4.PerformClick()
                End If
            Case 40, 41, 42, 94, 95, 96
                If Menuye_Yetkili_mi("MenuItem15", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Satış İrsaliyesi Formuna Yetkiniz Yok.", "T")
                    Exit Sub
                End If
                Dim Frm15 As New IRSALIYE_SAT
                Frm15.MdiParent = F_ANA
                Frm15.Show()
                Frm15.CbMs1.X_Temizle()
                Frm15.CbMs1.X_Sec(TUR, True)
                KOD = ID_TO_KOD(TUR, ID)
                If Trim(KOD) <> "" Then
                    Frm15.TextBox4.Text = KOD
                    Frm15.TextBox1.Text = TARIH
                    Frm15.TextBox2.Text = TARIH
                    Frm15.Button2.PerformClick()
                    Frm15.Button4.PerformClick()
                End If
            ' "10 To 16" is inclusive, so type 12 or 16 opens FATURA_SAT. The sales and purchase
            ' invoice forms take their dates through TbTarih1 and TbTarih2 rather than plain text
            ' boxes.
            Case 10 To 16, 70, 75
                If Menuye_Yetkili_mi("MenuItem17", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Satış Faturası Formuna Yetkiniz Yok.", "T")
                    Exit Sub
                End If
                Dim Frm17 As New FATURA_SAT
                Frm17.MdiParent = F_ANA
                Frm17.Show()
                Frm17.CbMs1.X_Temizle()
                Frm17.CbMs1.X_Sec(TUR, True)

                KOD = ID_TO_KOD(TUR, ID)
                If Trim(KOD) <> "" Then
                    Frm17.TextBox4.Text = KOD
                    Frm17.TbTarih1.TextBox1.Text = TARIH
                    Frm17.TbTarih2.TextBox1.Text = TARIH
                    Frm17.Button2.PerformClick()
                    Frm17.Button4.PerformClick()
                End If

            Case 17 To 22, 54, 71, 87, 88
                If Menuye_Yetkili_mi("MenuItem16", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Alış Faturası Formuna Yetkiniz Yok.", "T")
                    Exit Sub
                End If

                Dim Frm16 As New FATURA_AL
                Frm16.MdiParent = F_ANA
                Frm16.Show()
                Frm16.CbMs1.X_Temizle()
                Frm16.CbMs1.X_Sec(TUR, True)

                KOD = ID_TO_KOD(TUR, ID)
                If Trim(KOD) <> "" Then
                    Frm16.TextBox4.Text = KOD
                    Frm16.TbTarih1.TextBox1.Text = TARIH
                    Frm16.TbTarih2.TextBox1.Text = TARIH
                    Frm16.Button2.PerformClick()
                    Frm16.Button4.PerformClick()
                End If

            ' Stock entry and stock exit both check MenuItem19. Both set the type through
            ' ComboBox1.SelectedValue instead of CbMs1.
            Case 6 To 9, 51  'STOK GİRİŞ
                If Menuye_Yetkili_mi("MenuItem19", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Stok Giriş Formuna Yetkiniz Yok.", "T")
                    Exit Sub
                End If
                Dim Frm19 As New STOK_ISLEM_G
                Frm19.MdiParent = F_ANA
                Frm19.Show()
                Frm19.ComboBox1.SelectedValue = TUR
                KOD = ID_TO_KOD(TUR, ID)
                If Trim(KOD) <> "" Then
                    Frm19.TextBox4.Text = KOD
                    Frm19.TextBox1.Text = TARIH
                    Frm19.TextBox2.Text = TARIH
                    Frm19.Button2.PerformClick()
                    Frm19.Button4.PerformClick()
                End If

            ' Types 1 to 5 and 52 go to STOK_ISLEM_C, the counterpart of the entry branch above.
            Case 1 To 5, 52 'STOK ÇIKIŞ
                If Menuye_Yetkili_mi("MenuItem19", Val(KUL.KOD)) = False Then
                    SORU("Uyarı", "Stok Çıkış Formuna Yetkiniz Yok.", "T")
                    Exit Sub
                End If

                Dim Frm20xxx As New STOK_ISLEM_C
                Frm20xxx.MdiParent = F_ANA
                Frm20xxx.Show()
                Frm20xxx.ComboBox1.SelectedValue = TUR
                KOD = ID_TO_KOD(TUR, ID)
                If Trim(KOD) <> "" Then
                    Frm20xxx.TextBox4.Text = KOD
                    Frm20xxx.TextBox1.Text = TARIH
                    Frm20xxx.TextBox2.Text = TARIH
                    Frm20xxx.Button2.PerformClick()
                    Frm20xxx.Button4.PerformClick()
                End If


        End Select
    End Sub
    ''' <summary>
    ''' Recalculates the stored totals of the stock S_ID from the stok rows that reference it with
    ''' a_reftip 'T'. The loop runs once per row the first query returns, and the warehouse figures
    ''' are rebuilt before the stok row is overwritten.
    ''' </summary>
    Public Sub stok_hesapla_ANA(S_ID As Long) ' mevcut olan stoğu hesaplayacak
        Dim Sorgu As String = ""
        Dim a_id As Long = 0
        Dim tmp As New DataTable
        Dim tmps As New DataTable
        Dim tmpx As New DataTable

        Sorgu = "SELECT a_id, a_kod, a_adi, a_giren, a_cikan, a_kalan"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "stok "
        Sorgu = Sorgu & " WHERE a_id = " & S_ID & " "
        tmp = SQL_TABLO(Sorgu, "T", False, False, False)

        Dim STOK_ID As Long
        Dim GIREN As Double
        Dim CIKAN As Double
        Dim KALAN As Double

        Dim L_G_Toplam As Double
        Dim L_C_Toplam As Double
        Dim L_K_Toplam As Double

        Dim say As Long

        For say = 0 To tmp.Rows.Count - 1
            STOK_ID = NULN(tmp, say, "a_id")
            GIREN = NULD(tmp, say, "a_giren")
            CIKAN = NULD(tmp, say, "a_cikan")
            KALAN = NULD(tmp, say, "a_kalan")

            L_G_Toplam = 0
            L_C_Toplam = 0
            L_K_Toplam = 0

            ' Per-warehouse rows in stokdeg are refreshed first, from the same referencing rows,
            ' so both levels come from one source.
            stok_depo_hesapla_ANA(STOK_ID)

            ' Sums a_giren and a_cikan over the referencing stok rows themselves, not over
            ' movement lines. For example, two rows with 10/2 and 5/1 give GIR 15 and CIK 3.
            Sorgu = "SELECT SUM(a_giren) AS GIR, SUM(a_cikan) AS CIK"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "stok"
            Sorgu = Sorgu & " WHERE (a_reftip = N'T') AND (a_refstokid = " & STOK_ID & ")"
            tmps = SQL_TABLO(Sorgu, "T", False, False, False)
            L_G_Toplam = NULD(tmps, 0, "GIR")
            L_C_Toplam = NULD(tmps, 0, "CIK")

            ' Rounding to five decimals happens before the subtraction, so the stored a_kalan
            ' equals the stored a_giren minus a_cikan. For example, 10.1234567 − 2.0000004 becomes
            ' 10.12346 − 2 = 8.12346.
            L_G_Toplam = Math.Round(L_G_Toplam, 5)
            L_C_Toplam = Math.Round(L_C_Toplam, 5)

            L_K_Toplam = L_G_Toplam - L_C_Toplam

            Sorgu = ""
            Sorgu = Sorgu & " Update " & KUL.tfrm & "stok "
            Sorgu = Sorgu & " SET a_giren = " & L_G_Toplam & ", a_cikan = " & L_C_Toplam & ", a_kalan = " & L_K_Toplam & ""
            Sorgu = Sorgu & " WHERE(a_id = " & STOK_ID & ")"
            ' Overwrites all three quantity columns of the stock row. The values read into GIREN,
            ' CIKAN and KALAN earlier do not feed into this result.
            SQL_KOS(Sorgu, False)

        Next

    End Sub
    ''' <summary>
    ''' Writes one stokdeg row per warehouse for stock s_id. The totals are the stokdeg quantities
    ''' of the stok rows that reference s_id with a_reftip 'T', within that warehouse.
    ''' </summary>
    Public Sub stok_depo_hesapla_ANA(s_id As Long)


        Dim Sorgu As String
        Dim tmps As New DataTable
        Dim tmpx As New DataTable
        Dim tmpgt As New DataTable
        Sorgu = ""

        Sorgu = "SELECT a_id, a_kod"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "ambar"
        tmpgt = SQL_TABLO(Sorgu, "T", False, False, False)

        Dim say1 As Long
        Dim satirsayi As Long


        ' With no warehouses satirsayi is -1, the loop body never runs, and stokdeg is left
        ' untouched.
        satirsayi = tmpgt.Rows.Count - 1

        Dim G_Toplam As Double
        Dim C_Toplam As Double
        Dim AMBAR As Long


        ' Every ambar row is visited, so a warehouse with no referencing quantity still gets a
        ' row, with zero totals.
        For say1 = 0 To satirsayi
            AMBAR = NULN(tmpgt, say1, "a_id")


            Sorgu = "SELECT SUM(a_giren) AS GIR, SUM(a_cikan) AS CIK"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "stokdeg"
            ' The subquery picks the ids of the referencing stok rows. Their stokdeg rows for this
            ' warehouse are then summed.
            Sorgu = Sorgu & " WHERE (a_id IN (SELECT a_id FROM " & KUL.tfrm & "stok WHERE (a_reftip = N'T') AND (a_refstokid = " & s_id & ")))"
            Sorgu = Sorgu & " AND (a_ambid = " & AMBAR & ")"
            tmps = SQL_TABLO(Sorgu, "T", False, False, False)
            G_Toplam = NULD(tmps, 0, "GIR")
            C_Toplam = NULD(tmps, 0, "CIK")


            G_Toplam = Math.Round(G_Toplam, 5)
            C_Toplam = Math.Round(C_Toplam, 5)

            Sorgu = ""

            Sorgu = "Select a_id FROM " & KUL.tfrm & "stokdeg"
            Sorgu = Sorgu & " WHERE   (a_ambid = " & AMBAR & ") AND (a_id = " & s_id & ")"

            tmpx = SQL_TABLO(Sorgu, "T", False, False, False)
            ' An existing row is detected by comparing the first returned a_id with s_id. On a
            ' match the row is updated; otherwise a new one is inserted.
            If NULN(tmpx, 0, "a_id") = s_id Then
                Sorgu = ""
                Sorgu = "Update " & KUL.tfrm & "stokdeg "
                Sorgu = Sorgu & " SET  a_giren = " & G_Toplam & ", a_cikan = " & C_Toplam & ", a_kalan = " & G_Toplam - C_Toplam & ""
                Sorgu = Sorgu & " WHERE   (a_ambid = " & AMBAR & ") AND (a_id = " & s_id & ")"
                SQL_KOS(Sorgu, False)
            Else
                ' New rows start with a_minstok 0, a_maxstok 1, a_onem 'A' and a_bloke 0. Creator
                ' and modifier are both KUL.KOD, stamped with the same converted date and short
                ' time.
                Sorgu = "INSERT INTO " & KUL.tfrm & "stokdeg"
                Sorgu += " (a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan, a_onem, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke)"
                Sorgu += " VALUES ("
                Sorgu = Sorgu & " " & AMBAR & ", "
                Sorgu = Sorgu & " " & s_id & ", "
                Sorgu += " 0, "
                Sorgu += " 1, "
                Sorgu = Sorgu & " " & G_Toplam & ", "
                Sorgu = Sorgu & " " & C_Toplam & ", "
                Sorgu = Sorgu & " " & G_Toplam - C_Toplam & ", "
                Sorgu += " 'A', "
                Sorgu = Sorgu & " " & KUL.KOD & ", "
                ' The short date string is passed through TTAR.TR2UK before being quoted into the
                ' insert.
                Sorgu = Sorgu & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString.ToString) & "', "
                Sorgu = Sorgu & " N'" & DateTime.Now.ToShortTimeString & "', "
                Sorgu = Sorgu & " " & KUL.KOD & ", "
                Sorgu = Sorgu & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString.ToString) & "', "
                Sorgu = Sorgu & " N'" & DateTime.Now.ToShortTimeString & "', "
                Sorgu += " 0)"
                SQL_KOS(Sorgu, False)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Same per-warehouse upsert as stok_depo_hesapla_ANA, but the totals come from stkhdet
    ''' movement lines of s_id in each warehouse. Lines with a_gc 'G' are added up as entries and
    ''' lines with 'C' as exits.
    ''' </summary>
    Public Sub stok_depo_hesapla(s_id As Long)


        Dim Sorgu As String
        Dim tmps As New DataTable
        Dim tmpx As New DataTable
        Dim tmpgt As New DataTable
        Sorgu = ""

        Sorgu = "SELECT a_id, a_kod"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "ambar"
        tmpgt = SQL_TABLO(Sorgu, "T", False, False, False)

        Dim say1 As Long
        Dim satirsayi As Long


        satirsayi = tmpgt.Rows.Count - 1

        Dim G_Toplam As Double
        Dim C_Toplam As Double
        Dim AMBAR As Long


        For say1 = 0 To satirsayi
            AMBAR = NULN(tmpgt, say1, "a_id")


            Sorgu = ""
            Sorgu = "SELECT  SUM(a_mik) AS GTOP"
            Sorgu = Sorgu & " FROM " & KUL.tper & "stkhdet"
            ' No a_tur filter is used here, so transfer lines of types 49 and 50 count toward each
            ' warehouse's figures.
            Sorgu = Sorgu & " WHERE (a_gc = N'G') AND (a_stok_id = " & s_id & ") AND (a_ambar_id = " & AMBAR & ")"
            tmps = SQL_TABLO(Sorgu, "T", False, False, False)
            G_Toplam = NULD(tmps, 0, "GTOP")

            Sorgu = ""
            Sorgu = "SELECT  SUM(a_mik) AS CTOP"
            Sorgu = Sorgu & " FROM " & KUL.tper & "stkhdet"
            Sorgu = Sorgu & " WHERE (a_gc = N'C') AND (a_stok_id = " & s_id & ") AND (a_ambar_id = " & AMBAR & ")"
            tmps = SQL_TABLO(Sorgu, "T", False, False, False)
            C_Toplam = NULD(tmps, 0, "CTOP")


            ' For example, G lines totalling 7.5 and C lines totalling 2.25 in one warehouse store
            ' giren 7.5, cikan 2.25 and kalan 5.25.
            G_Toplam = Math.Round(G_Toplam, 5)
            C_Toplam = Math.Round(C_Toplam, 5)

            Sorgu = ""

            Sorgu = "Select a_id FROM " & KUL.tfrm & "stokdeg"
            Sorgu = Sorgu & " WHERE   (a_ambid = " & AMBAR & ") AND (a_id = " & s_id & ")"

            tmpx = SQL_TABLO(Sorgu, "T", False, False, False)
            ' The existence test and the insert defaults match stok_depo_hesapla_ANA, so both
            ' paths leave stokdeg in the same shape.
            If NULN(tmpx, 0, "a_id") = s_id Then
                Sorgu = ""
                Sorgu = "Update " & KUL.tfrm & "stokdeg "
                Sorgu = Sorgu & " SET  a_giren = " & G_Toplam & ", a_cikan = " & C_Toplam & ", a_kalan = " & G_Toplam - C_Toplam & ""
                Sorgu = Sorgu & " WHERE   (a_ambid = " & AMBAR & ") AND (a_id = " & s_id & ")"
                SQL_KOS(Sorgu, False)
            Else
                Sorgu = "INSERT INTO " & KUL.tfrm & "stokdeg"
                Sorgu += " (a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan, a_onem, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke)"
                Sorgu += " VALUES ("
                Sorgu = Sorgu & " " & AMBAR & ", "
                Sorgu = Sorgu & " " & s_id & ", "
                Sorgu += " 0, "
                Sorgu += " 1, "
                Sorgu = Sorgu & " " & G_Toplam & ", "
                Sorgu = Sorgu & " " & C_Toplam & ", "
                Sorgu = Sorgu & " " & G_Toplam - C_Toplam & ", "
                Sorgu += " 'A', "
                Sorgu = Sorgu & " " & KUL.KOD & ", "
                Sorgu = Sorgu & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString.ToString) & "', "
                Sorgu = Sorgu & " N'" & DateTime.Now.ToShortTimeString & "', "
                Sorgu = Sorgu & " " & KUL.KOD & ", "
                Sorgu = Sorgu & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString.ToString) & "', "
                Sorgu = Sorgu & " N'" & DateTime.Now.ToShortTimeString & "', "
                Sorgu += " 0)"
                SQL_KOS(Sorgu, False)
            End If

        Next
    End Sub


    ''' <summary>
    ''' Recalculates the stock's overall totals from stkhdet after refreshing its warehouse rows
    ''' through stok_depo_hesapla. Types 49 and 50 are left out of both sums. For example, G lines
    ''' of 10 and 5, a C line of 3 and a type-49 G line of 2 give giren 15, cikan 3 and kalan 12.
    ''' </summary>
    Public Sub stok_hesapla(S_ID As Long)
        Dim Sorgu As String
        Dim tmps As New DataTable
        Dim tmpx As New DataTable
        Dim tmpst As New DataTable

        Dim STOK_ID As Long
        Dim G_Toplam As Double
        Dim C_Toplam As Double
        Dim K_Toplam As Double
        STOK_ID = S_ID
        G_Toplam = 0
        C_Toplam = 0
        K_Toplam = 0

        ' Called before the totals so that the stokdeg rows are updated in the same pass as the
        ' stok row.
        stok_depo_hesapla(STOK_ID)
        Sorgu = ""
        Sorgu = "SELECT SUM(a_mik) AS G_TOP"
        Sorgu = Sorgu & " FROM " & KUL.tper & "stkhdet"
        Sorgu = Sorgu & " WHERE (a_tur <> 50) AND (a_tur <> 49) AND (a_gc = N'G') AND (a_stok_id = " & STOK_ID & ")"
        tmpx = SQL_TABLO(Sorgu, "T", False, False, False)
        G_Toplam = NULD(tmpx, 0, "G_TOP")

        Sorgu = ""
        Sorgu = "SELECT SUM(a_mik) AS C_TOP"
        Sorgu = Sorgu & " FROM " & KUL.tper & "stkhdet"
        Sorgu = Sorgu & " WHERE (a_tur <> 50) AND (a_tur <> 49) AND (a_gc = N'C') AND (a_stok_id = " & STOK_ID & ")"
        tmpst = SQL_TABLO(Sorgu, "T", False, False, False)
        C_Toplam = NULD(tmpst, 0, "C_TOP")

        ' Both totals are rounded to five decimals before kalan is derived, as in
        ' stok_hesapla_ANA.
        G_Toplam = Math.Round(G_Toplam, 5)
        C_Toplam = Math.Round(C_Toplam, 5)
        K_Toplam = G_Toplam - C_Toplam

        Sorgu = ""
        Sorgu = Sorgu & " Update " & KUL.tfrm & "stok "
        Sorgu = Sorgu & " SET a_giren = " & G_Toplam & ", a_cikan = " & C_Toplam & ", a_kalan = " & K_Toplam & ""
        Sorgu = Sorgu & " WHERE(a_id = " & STOK_ID & ")"
        SQL_KOS(Sorgu, False)
    End Sub
End Class
