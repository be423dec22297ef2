' Builds three current-account reports from the form's filter controls and shows each result table
' through a new FR_Goster window with its own .frx file. The detailed statement report clears this
' user's rows in tbl_geksdet, refills them one account at a time through DETA_EKSTRE, and reads
' them back in a_sira order. The two total reports sum movement type 24 as debit and type 23 as
' credit. One does this in a single query with four grouped subqueries that split opening and
' period amounts into cash and non-cash. The other recreates the VIEW11 view and selects from it.
' All three reports share the group, branch, staff and currency controls, and each typed text
' passes through SQL_Tirnak before it goes inside an N'...' literal.
Imports eyaz
Partial Public Class rapor_cari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When ticked, the two total reports sum a_dtut for the CB_Doviz currency only, while all
    ''' three reports label DovizTur with CB_Doviz's text. Unticked, they sum a_mebla and label the
    ''' rows TL.
    ''' </summary>
    Friend WithEvents CHB_Doviz As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' When ticked, the two total reports run one maturity calculation per result row after their
    ''' query and fill the placeholder maturity columns with its results.
    ''' </summary>
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Doubles every single quote so the value stays inside the quoted literal it is placed in,
    ''' e.g. O'Neil becomes O''Neil; the callers add the surrounding N'...' themselves.
    ''' </summary>
    Private Function SQL_Tirnak(ByVal Metin As String) As String
        Return Replace(Metin, "'", "''")
    End Function

    ''' <summary>
    ''' Turns the operator box into SQL text only when its typed text exactly matches a list item;
    ''' otherwise it returns an empty string, and callers skip the balance comparison. Returning the
    ''' item's own text means the list's spelling is used even if the typed case differs.
    ''' </summary>
    Private Function SQL_Karsilastirma() As String
        Dim I As Integer = ComboBox3.FindStringExact(ComboBox3.Text)
        If I < 0 Then Return ""
        Return ComboBox3.GetItemText(ComboBox3.Items(I))
    End Function

#Region "CARI EKSTRESI"

    ''' <summary>
    ''' Works in a fixed order: delete, fill, read. All three steps use the same a_uid value, so
    ''' rows belonging to other a_uid values are never touched or read.
    ''' </summary>
    Public Sub CARI_STOK_DET_OZ()
        Dim DT As New DataTable
        Dim Sql As String = ""
        Dim H As Integer = 0
        ' Paired with the FARE(Me, 0) call at the end of this method.
        eyazdll4.FARE(Me, 1)

        Sql = ""
        ' Clears this user's earlier rows first, so the DETA_EKSTRE calls below add to an empty
        ' set and a rerun does not stack old rows into the report. Val turns a non-numeric KUL.KOD
        ' into 0.
        Sql = "DELETE "
        Sql &= " FROM tbl_geksdet "
        Sql &= " WHERE a_uid = " & Val(KUL.KOD) & " "
        SQL_KOS(Sql, False)

        Sql = ""
        Sql = "SELECT a_id "
        Sql &= " FROM " & KUL.tfrm & "cari "
        ' The shared filter strings are appended as they stand, so each must be empty or start
        ' with its own SQL connective such as AND.
        Sql &= " WHERE(Not (a_id Is NULL))" & b_a & b_atop & risk & cari & mgr & mtur & kr_sehir & kr_seviye & ""
        ' With branches chosen, accounts with branch 0 or no branch are kept alongside them; with
        ' none chosen, only those accounts remain.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            Sql &= " AND (" & KUL.tfrm & "cari.a_subeid IN(0, " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tfrm & "cari.a_subeid IS NULL )"
        Else
            Sql &= " AND (a_subeid IN(0) OR a_subeid IS NULL )"
        End If
        Dim SE As String = CB_PERSONEL.X_Secilenler("ID")
        ' The staff filter also keeps accounts that have no staff member set.
        If SE <> "" Then Sql &= " AND (" & KUL.tfrm & "cari.a_perid IN( " & SE & " ) OR " & KUL.tfrm & "cari.a_perid IS NULL )"

        If G1.Text <> "" Then Sql &= " AND " & KUL.tfrm & "cari.a_ogrup1 = N'" & SQL_Tirnak(G1.Text) & "'"
        If G2.Text <> "" Then Sql &= " AND " & KUL.tfrm & "cari.a_ogrup2 = N'" & SQL_Tirnak(G2.Text) & "'"
        If G3.Text <> "" Then Sql &= " AND " & KUL.tfrm & "cari.a_ogrup3 = N'" & SQL_Tirnak(G3.Text) & "'"
        If G4.Text <> "" Then Sql &= " AND " & KUL.tfrm & "cari.a_ogrup4 = N'" & SQL_Tirnak(G4.Text) & "'"

        If CheckBox1.Checked Then
            ' The CGrp list narrows the accounts only when CheckBox1 is ticked and the list is not
            ' empty.
            If CGrp.SQL_IN <> "" Then Sql &= " AND (" & KUL.tfrm & "cari.a_id IN(" & CGrp.SQL_IN & "))"
        End If

        DT = eyazdll4.SQL_TABLO(Sql, "c", False, False, False)

        ' DETA_EKSTRE runs once per matching account id and writes into tbl_geksdet. If no account
        ' matches, the read below returns no rows and the report opens empty.
        For H = 0 To DT.Rows.Count - 1 Step 1
            DETA_EKSTRE(eyazdll4.NULN(DT, H, "a_id"))
        Next H


        Sql = ""
        Sql = "SELECT"

        Sql &= " a_uid, a_sira, a_tarih, a_gc, a_tur, a_id, Grup1, a_ack, a_mebla_b, a_mebla_a, a_vtarih, a_adi, a_islemno, a_belgeno, a_ckod, a_cadi, d_borc, d_alacak, a_ctime, "
        Sql &= " a_yer, a_yertur, a_yerid, a_skod, a_sadi, a_mik, a_brmfiy, a_kdvtut, a_isktut, a_tutar, a_ybakiye, a_sack, "
        ' The period dates, converted by TTAR.TR2UK, and the firm name are repeated as constant
        ' columns on every row so the report header can read them.
        Sql &= " N'" & SQL_Tirnak(TTAR.TR2UK(TextBox5.Text)) & "' As F_Btar, "
        Sql &= " N'" & SQL_Tirnak(TTAR.TR2UK(TextBox6.Text)) & "' As F_Star, "
        Sql &= " N'" & SQL_Tirnak(KUL.FIRAD) & "' As F_Firma" & _
               " ,a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy"

        If CHB_Doviz.Checked Then
            Sql &= " ,N'" & SQL_Tirnak(CB_Doviz.Text) & "' as DovizTur"
        Else
            Sql &= " ,N'TL' as DovizTur"
        End If
        Sql &= " FROM tbl_geksdet"
        Sql &= " WHERE a_uid = " & Val(KUL.KOD) & ""
        Sql &= " ORDER BY a_sira"


        DT = eyazdll4.SQL_TABLO(Sql, "VERI", True, True, True)


        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_cariekdetozt.frx"
        FR.R_VERI = DT
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()

        TextBox5.Focus()
        eyazdll4.FARE(Me, 0)
    End Sub

#End Region

#Region "CARI HESAP TOPLU TARİHLİ DEVİRLİ"

    ''' <summary>
    ''' Each account gets an opening balance (movements before the start date) and period movements,
    ''' each split into non-cash and cash (a_yer KASA, BANKA or CEKSENET). This makes four
    ''' subqueries in total. They are LEFT JOINed, so accounts with no movement still appear with
    ''' zeros.
    ''' </summary>
    Public Sub CARI_HES_TOP_TAR_DEV()
        Dim Sql As String

        Dim DT As New DataTable
        Dim GKS As String = ""
        Dim DKS As String = ""
        Dim DVZ As String = ""
        Dim SBE As String = ""
        Dim KOL_T As String = "a_mebla"
        If CHB_Doviz.Checked Then
            DVZ = " AND a_did =" & Val(CB_Doviz.SelectedValue)
            KOL_T = "a_dtut"
        End If

        ' Movement branch rule: none chosen keeps only rows with no branch, all chosen keeps the
        ' chosen ones plus rows with no branch, and a partial choice keeps the chosen ones only,
        ' with no-branch rows dropped.
        If CbM_Sube.X_Secilen_Adet = 0 Then
            SBE = " AND " & "(a_sube_id" & " IS NULL)"
        ElseIf CbM_Sube.X_Secilen_Adet = CbM_Sube.X_Toplam_Adet Then
            SBE = " AND (" & "a_sube_id" & " IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & "a_sube_id" & " IS NULL )"
        Else
            SBE = " AND " & "(a_sube_id" & " IN( " & CbM_Sube.X_Secilenler("ID") & "))"
        End If


        Dim AZ As String = ""
        If RadioButton1.Checked Then
            AZ = "ASC"
        Else
            AZ = "DESC"
        End If
        ' BETWEEN includes both ends, while the opening balance uses a strict less-than. For a
        ' start date of 01.03, a movement dated 01.03 therefore lands in the period totals and not
        ' in the opening balance.
        GKS = " AND a_tarih BETWEEN N'" & SQL_Tirnak(TTAR.TR2UK(TextBox5.Text)) & "' AND N'" & SQL_Tirnak(TTAR.TR2UK(TextBox6.Text)) & "'"
        DKS = " AND a_tarih < N'" & SQL_Tirnak(TTAR.TR2UK(TextBox5.Text)) & "'"


        ' a_bakiye is the rounded absolute net of all four parts, and a_btur carries its sign: A
        ' when credit exceeds debit, otherwise B, which includes zero. For example, debit 150 and
        ' credit 200 give a_bakiye 50 and a_btur A. The later balance filters and the balance sort
        ' use the stored Cari.a_bakiye and a_bakiyetur, not these computed values.
        Sql = "SELECT Cari.a_id, Cari.a_kod, Cari.a_adi, " & _
   " ISNULL(DevirFatura.Borc, 0) AS DevirFaturaBorc, ISNULL(DevirFatura.Alacak, 0) " & _
   " AS DevirFaturaAlacak, ISNULL(Fatura.Borc, 0) AS FaturaBorc, ISNULL(Fatura.Alacak, 0) AS FaturaAlacak, ISNULL(DevirNakit.Borc, 0) AS DevirNakitBorc, ISNULL(DevirNakit.Alacak, 0) AS DevirNakitAlacak, " & _
   " ISNULL(Nakit.Borc, 0) AS NakitBorc, ISNULL(Nakit.Alacak, 0) AS NakitAlacak, ISNULL(DevirFatura.Borc, 0) + ISNULL(Fatura.Borc, 0) + ISNULL(Nakit.Borc, 0) + ISNULL(DevirNakit.Borc, 0) AS BorcBakiyesi, " & _
   " ISNULL(DevirFatura.Alacak, 0) + ISNULL(Fatura.Alacak, 0) + ISNULL(Nakit.Alacak, 0) + ISNULL(DevirNakit.Alacak, 0) AS AlacakBakiyesi, ROUND(ABS(ISNULL(DevirFatura.Borc, 0) + ISNULL(Fatura.Borc, 0) + ISNULL(Nakit.Borc, 0) " & _
   " + ISNULL(DevirNakit.Borc, 0) - ISNULL(DevirFatura.Alacak, 0) - ISNULL(Fatura.Alacak, 0) - ISNULL(Nakit.Alacak, 0) - ISNULL(DevirNakit.Alacak, 0)),2) AS a_bakiye, CASE WHEN ISNULL(DevirFatura.Borc, 0) " & _
   " + ISNULL(Fatura.Borc, 0) + ISNULL(Nakit.Borc, 0) + ISNULL(DevirNakit.Borc, 0) - ISNULL(DevirFatura.Alacak, 0) - ISNULL(Fatura.Alacak, 0) - ISNULL(Nakit.Alacak, 0) - ISNULL(DevirNakit.Alacak, 0) " & _
   " < 0 THEN 'A' ELSE 'B' END AS a_btur , ISNULL(DevirFatura.Borc, 0) + ISNULL(DevirNakit.Borc, 0) " & _
   " AS a_dborc, ISNULL(DevirFatura.Alacak, 0) + ISNULL(DevirNakit.Alacak, 0) AS a_dalacak, ISNULL(Fatura.Borc, 0) + ISNULL(Nakit.Borc, 0) AS a_borc, ISNULL(Fatura.Alacak, 0) + ISNULL(Nakit.Alacak, 0) AS a_alacak,"

        ' These date columns carry the raw TextBox text, not the TR2UK form used in the date
        ' conditions.
        Sql &= " N'" & SQL_Tirnak(TextBox5.Text) & "' As B_Tar, "
        Sql &= " N'" & SQL_Tirnak(TextBox6.Text) & "' As S_Tar, "
        Sql &= " N'" & SQL_Tirnak(KUL.FIRAD) & "' As F_firma ,"
        ' These placeholder columns exist so the CheckBox2 loop has columns to write into; when it
        ' is off, they stay empty or zero.
        Sql &= " N'' As Vade_Tarih ,"
        Sql &= " 0  As Vade_Gun ,"
        Sql &= " 0 as Vade_Fark,"
        Sql &= " N'' as Borc_Vade, 0.0 as Borc_Toplam, N'' as Alacak_Vade, 0.0 as Alacak_Toplam, 0.0 as Bakiye_Toplam, N'' as Bakiye_Tur"


        If CHB_Doviz.Checked Then
            Sql &= " ,N'" & SQL_Tirnak(CB_Doviz.Text) & "' as DovizTur"
        Else
            Sql &= " ,N'TL' as DovizTur"
        End If

        Sql &= " FROM " & KUL.tfrm & "cari AS Cari LEFT OUTER JOIN"

        Sql &= " (SELECT a_cari_id, "
        ' Only a_tur 24 adds to Borc and only 23 adds to Alacak; any other type gives NULL, which
        ' SUM skips. For example, rows 24:100, 23:40 and 24:10 give Borc 110 and Alacak 40.
        Sql &= " SUM(CASE a_tur WHEN 23 THEN 0 WHEN 24 THEN " & KOL_T & " END) AS Borc, "
        Sql &= " SUM(CASE a_tur WHEN 23 THEN " & KOL_T & " WHEN 24 THEN 0 END) AS Alacak"
        Sql &= "  FROM " & KUL.tper & "nakitgc AS Fat"
        ' a_cari_id > 0 leaves out movements not tied to an account.
        Sql &= "  WHERE   (a_cari_id > 0) AND (a_yer NOT IN ('KASA', 'BANKA', 'CEKSENET'))"
        Sql &= " " & GKS & DVZ & SBE
        Sql &= "  GROUP BY a_cari_id) AS Fatura ON Cari.a_id = Fatura.a_cari_id LEFT OUTER JOIN"

        Sql &= " (SELECT a_cari_id, SUM(CASE a_tur WHEN 23 THEN 0 WHEN 24 THEN " & KOL_T & " END) AS Borc, SUM(CASE a_tur WHEN 23 THEN " & KOL_T & " WHEN 24 THEN 0 END) AS Alacak"
        Sql &= "  FROM   " & KUL.tper & "nakitgc AS Nak"
        Sql &= "  WHERE   (a_cari_id > 0) AND (a_yer IN ('KASA', 'BANKA', 'CEKSENET'))"
        Sql &= " " & GKS & DVZ & SBE
        Sql &= "  GROUP BY a_cari_id) AS Nakit ON Cari.a_id = Nakit.a_cari_id LEFT OUTER JOIN"

        Sql &= " (SELECT a_cari_id, SUM(CASE a_tur WHEN 23 THEN 0 WHEN 24 THEN " & KOL_T & " END) AS Borc, SUM(CASE a_tur WHEN 23 THEN " & KOL_T & " WHEN 24 THEN 0 END) AS Alacak"
        Sql &= "  FROM   " & KUL.tper & "nakitgc AS DevFat"
        Sql &= "  WHERE   (a_cari_id > 0) AND (a_yer NOT IN ('KASA', 'BANKA', 'CEKSENET'))"
        Sql &= " " & DKS & DVZ & SBE
        Sql &= "  GROUP BY a_cari_id) AS DevirFatura ON Cari.a_id = DevirFatura.a_cari_id LEFT OUTER JOIN"

        Sql &= " (SELECT a_cari_id, SUM(CASE a_tur WHEN 23 THEN 0 WHEN 24 THEN " & KOL_T & " END) AS Borc, SUM(CASE a_tur WHEN 23 THEN " & KOL_T & " WHEN 24 THEN 0 END) AS Alacak"
        Sql &= "  FROM  " & KUL.tper & "nakitgc AS DevNakit"
        Sql &= "  WHERE   (a_cari_id > 0) AND (a_yer IN ('KASA', 'BANKA', 'CEKSENET'))"
        Sql &= " " & DKS & DVZ & SBE
        Sql &= "  GROUP BY a_cari_id) AS DevirNakit ON Cari.a_id = DevirNakit.a_cari_id"

        Sql &= " WHERE  a_id > 0"

        If TextBox4.Text <> "" Then Sql &= " AND (Cari.a_fsehir = N'" & SQL_Tirnak(TextBox4.Text) & "') "
        ' The level written is the selected index minus one, so index 3 filters on a_seviye = 2.
        If ComboBox6.Text <> XL_Tumu Then Sql &= " AND (Cari.a_seviye = " & ComboBox6.SelectedIndex - 1 & ") "
        ' Choices are compared with the Sozlukde_Bul translations for L_LISAN, so matching follows
        ' the current language. Any other text adds no balance-type filter.
        Select Case ComboBox1.Text
            Case Sozlukde_Bul("Borçlu", L_LISAN)
                Sql &= " AND (Cari.a_bakiyetur = N'B')"
            Case Sozlukde_Bul("Alacaklı", L_LISAN)
                Sql &= " AND (Cari.a_bakiyetur = N'A')"
            Case Sozlukde_Bul("Bakiyesiz", L_LISAN)
                Sql &= " AND (Cari.a_bakiye = 0)"

        End Select

        ' Val stops at the first character that is not part of a number, so "12,5" compares
        ' against 12 and "abc" compares against 0.
        If TextBox1.Text <> "" AndAlso SQL_Karsilastirma() <> "" Then Sql &= " AND (Cari.a_bakiye " & SQL_Karsilastirma() & " " & Val(TextBox1.Text) & ")"
        ' The code range applies only when both ends are filled, and BETWEEN includes both codes.
        If TextBox2.Text <> "" And TextBox3.Text <> "" Then Sql &= " AND (Cari.a_kod BETWEEN N'" & SQL_Tirnak(TextBox2.Text) & "' AND N'" & SQL_Tirnak(TextBox3.Text) & "')"

        If TextBox20.Text <> "" Then Sql &= " AND (Cari.a_htur = N'" & SQL_Tirnak(TextBox20.Text) & "')"
        If TextBox21.Text <> "" Then Sql &= " AND (Cari.a_hgrp = N'" & SQL_Tirnak(TextBox21.Text) & "')"

        If G1.Text <> "" Then Sql &= " AND Cari.a_ogrup1 = N'" & SQL_Tirnak(G1.Text) & "'"
        If G2.Text <> "" Then Sql &= " AND Cari.a_ogrup2 = N'" & SQL_Tirnak(G2.Text) & "'"
        If G3.Text <> "" Then Sql &= " AND Cari.a_ogrup3 = N'" & SQL_Tirnak(G3.Text) & "'"
        If G4.Text <> "" Then Sql &= " AND Cari.a_ogrup4 = N'" & SQL_Tirnak(G4.Text) & "'"

        If CheckBox1.Checked Then
            If CGrp.SQL_IN <> "" Then Sql &= " AND (Cari.a_id IN(" & CGrp.SQL_IN & "))"
        End If

        Dim SE As String = CB_PERSONEL.X_Secilenler("ID")
        If SE <> "" Then Sql &= " AND (Cari.a_perid IN( " & SE & " ) OR Cari.a_perid IS NULL )"

        ' The three sort checks are separate, but only one can match while the translated labels
        ' differ. If none matches, the rows come back unsorted.
        If ComboBox2.Text = Sozlukde_Bul("Cari Hesap Koduna Göre", L_LISAN) Then
            Sql &= " ORDER BY Cari.a_kod " & AZ
        End If
        If ComboBox2.Text = Sozlukde_Bul("Cari Hesap Adına Göre", L_LISAN) Then
            Sql &= " ORDER BY Cari.a_adi " & AZ
        End If
        If ComboBox2.Text = Sozlukde_Bul("Bakiyeye Göre", L_LISAN) Then
            Sql &= " ORDER BY Cari.a_bakiye " & AZ
        End If

        DT = eyazdll4.SQL_TABLO(Sql, "T", False, False, False)

        If CheckBox2.Checked Then


            Dim Sor As String = ""
            Dim Cid As Integer = 0
            Dim Hk As Integer = 0

            ' Each row gets a new Cari_Bakiye_Vadesi for its a_id, and its results overwrite that
            ' row's placeholder columns. This means one calculation per account row.
            For Hk = 0 To DT.Rows.Count - 1 Step 1

                Dim TB As New genel.Cari_Bakiye_Vadesi
                TB.Cari_ID = NULN(DT, Hk, "a_id")
                TB.Hesapla()
                DT.Rows(Hk).Item("Vade_Tarih") = TB.BA_VADE
                DT.Rows(Hk).Item("Vade_Gun") = TB.BA_OGUN
                DT.Rows(Hk).Item("Borc_Vade") = TB.B_VADE
                DT.Rows(Hk).Item("Borc_Toplam") = TB.G_BORC
                DT.Rows(Hk).Item("Alacak_Vade") = TB.A_VADE
                DT.Rows(Hk).Item("Alacak_Toplam") = TB.G_ALAC
                DT.Rows(Hk).Item("Bakiye_Toplam") = TB.T_BAKI
                DT.Rows(Hk).Item("Bakiye_Tur") = TB.BA_TUR
                DT.Rows(Hk).Item("Vade_Fark") = TB.V_Fark
            Next Hk

        End If

        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        ' The table is shown with r_ctoptardev.frx as an MDI child of F_ANA; R_SQL is left empty
        ' because the data is passed directly.
        FR.R_DOSYA = "r_ctoptardev.frx"
        FR.R_VERI = DT
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()

        TextBox5.Focus()
    End Sub

#End Region

#Region "CARI HAREKET TOPLU TARİHLİ"

    ''' <summary>
    ''' Totals period movements per account through the VIEW11 view: the old view is dropped, the
    ''' CREATE VIEW text is built and passed to VW.OLUSTUR, and then the view is read with the
    ''' balance filter and sort.
    ''' </summary>
    Public Sub CARI_HES_TOP_TAR()
        Dim Sql As String = ""

        Dim DT As New DataTable
        Dim AZ As String = ""
        Dim Sor As String = ""

        Dim Cid As Int64
        Dim Hk As Integer = 0

        If RadioButton1.Checked Then
            AZ = "ASC"
        Else
            AZ = "DESC"
        End If


        Dim VW As New RAPOR_YARAT


        Sql = ""
        ' VIEW11 is one fixed name in the database, so every run replaces the previous definition
        ' before the CREATE below reuses the name.
        Sql = "DRoP VIEW VIEW11"
        SQL_KOS(Sql, False)

        Sql = ""
        Sql = "CREATE " & "VIEW" & " dbo.VIEW11"
        Sql &= " AS"
        Sql &= " SELECT dbo." & KUL.tfrm & "cari.a_id, dbo." & KUL.tfrm & "cari.a_kod, dbo." & KUL.tfrm & "cari.a_adi,"
        If CHB_Doviz.Checked Then
            Sql &= " SUM(CASE a_tur WHEN 23 THEN 0 WHEN 24 THEN a_dtut END) AS Borc, "
            Sql &= " SUM(CASE a_tur WHEN 23 THEN a_dtut WHEN 24 THEN 0 END) AS Alacak, "

        Else
            Sql &= " SUM(CASE a_tur WHEN 23 THEN 0 WHEN 24 THEN a_mebla END) AS Borc, "
            Sql &= " SUM(CASE a_tur WHEN 23 THEN a_mebla WHEN 24 THEN 0 END) AS Alacak, "

        End If

        Sql &= " N'" & SQL_Tirnak(TextBox5.Text) & "' As B_Tar, "
        Sql &= " N'" & SQL_Tirnak(TextBox6.Text) & "' As S_Tar, "
        Sql &= " N'" & SQL_Tirnak(KUL.FIRAD) & "' As F_firma "
        ' The INNER JOIN means only accounts with at least one type 23 or 24 movement appear,
        ' unlike the opening-balance report, which lists every account.
        Sql &= " FROM dbo." & KUL.tper & "nakitgc INNER JOIN"
        Sql &= " dbo." & KUL.tfrm & "cari ON dbo." & KUL.tper & "nakitgc.a_cari_id = dbo." & KUL.tfrm & "cari.a_id "
        Sql &= " WHERE "
        Sql &= " (dbo." & KUL.tper & "nakitgc.a_tur = 24 OR dbo." & KUL.tper & "nakitgc.a_tur = 23)"
        Sql &= " AND (dbo." & KUL.tper & "nakitgc.a_cari_id > 0)"
        ' Same three-way branch rule as the opening-balance report, written against the movement
        ' table's a_sube_id.
        If CbM_Sube.X_Secilen_Adet = 0 Then Sql &= " AND (" & KUL.tper & "nakitgc.a_sube_id IS NULL)" Else If CbM_Sube.X_Secilen_Adet = CbM_Sube.X_Toplam_Adet Then Sql &= " AND (" & KUL.tper & "nakitgc.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "nakitgc.a_sube_id IS NULL )" Else Sql &= " AND (" & KUL.tper & "nakitgc.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & "))"
        If CHB_Doviz.Checked Then Sql &= " AND (" & KUL.tper & "nakitgc.a_did =" & Val(CB_Doviz.SelectedValue) & ")"

        ' The date range here comes only from the shared tar fragment; each fragment is added
        ' after a space and used as it stands.
        Sql &= " " & tar
        Sql &= " " & cari
        Sql &= " " & mgr
        Sql &= " " & mtur
        Sql &= " " & kr_sehir
        Sql &= " " & kr_seviye

        If G1.Text <> "" Then Sql &= " AND " & KUL.tfrm & "cari.a_ogrup1 = N'" & SQL_Tirnak(G1.Text) & "'"
        If G2.Text <> "" Then Sql &= " AND " & KUL.tfrm & "cari.a_ogrup2 = N'" & SQL_Tirnak(G2.Text) & "'"
        If G3.Text <> "" Then Sql &= " AND " & KUL.tfrm & "cari.a_ogrup3 = N'" & SQL_Tirnak(G3.Text) & "'"
        If G4.Text <> "" Then Sql &= " AND " & KUL.tfrm & "cari.a_ogrup4 = N'" & SQL_Tirnak(G4.Text) & "'"

        If CheckBox1.Checked Then
            If CGrp.SQL_IN <> "" Then Sql &= " AND (" & KUL.tfrm & "cari.a_id IN(" & CGrp.SQL_IN & "))"
        End If

        Dim SE As String = CB_PERSONEL.X_Secilenler("ID")
        If SE <> "" Then Sql &= " AND (" & KUL.tfrm & "cari.a_perid IN( " & SE & " ) OR " & KUL.tfrm & "cari.a_perid IS NULL)"

        ' Grouping by id, code and name gives one row per account; the constant date and firm
        ' columns need no grouping.
        Sql &= " GROUP BY dbo." & KUL.tfrm & "cari.a_id, dbo." & KUL.tfrm & "cari.a_kod, dbo." & KUL.tfrm & "cari.a_adi"

        VW.OLUSTUR(Sql, "VIEW11")
        Sql = ""

        ' bakiye keeps its sign: Borc 150 and Alacak 200 give -50, so a negative value marks a
        ' credit balance.
        Sql &= "SELECT a_id, a_kod, a_adi, Borc, Alacak, B_Tar, S_Tar, F_firma, Borc - Alacak AS bakiye,"
        Sql &= " N'' as Vade_Tarih, 0 as Vade_Gun, 0 as Vade_Fark,"
        Sql &= " N'' as Borc_Vade, 0.0 as Borc_Toplam, N'' as Alacak_Vade, 0.0 as Alacak_Toplam, 0.0 as Bakiye_Toplam, N'' as Bakiye_Tur"
        If CHB_Doviz.Checked Then
            Sql &= " ,N'" & SQL_Tirnak(CB_Doviz.Text) & "' as DovizTur"


        Else
            Sql &= " ,N'TL' as DovizTur"

        End If
        Sql &= " FROM VIEW11"

        ' Debtor and creditor add the same Borc - Alacak comparison, and only when an operator
        ' is chosen.
        Select Case ComboBox1.Text
            Case Sozlukde_Bul("Borçlu", L_LISAN)
                ' TextBox1 is not checked for emptiness here, so an empty box with an operator
                ' compares against 0 through Val.
                If SQL_Karsilastirma() <> "" Then Sql &= " WHERE (Borc - Alacak  " & "  " & SQL_Karsilastirma() & " " & Val(TextBox1.Text) & ")"
            Case Sozlukde_Bul("Alacaklı", L_LISAN)
                If SQL_Karsilastirma() <> "" Then Sql &= " WHERE(Borc - Alacak " & "  " & SQL_Karsilastirma() & " " & Val(TextBox1.Text) & ")"

            Case Sozlukde_Bul("Bakiyesiz", L_LISAN)
                ' The operator box is cleared and disabled for this choice, so the zero balance is
                ' the condition.
                Sql &= " WHERE(Borc - Alacak = 0)"

            ' An "all" choice, like any text that matches no case, adds no WHERE clause.
            Case XL_Tumu
                Sql &= " "

        End Select


        If ComboBox2.Text = Sozlukde_Bul("Cari Hesap Koduna Göre", L_LISAN) Then Sql &= " ORDER BY a_kod " & AZ
        If ComboBox2.Text = Sozlukde_Bul("Cari Hesap Adına Göre", L_LISAN) Then Sql &= " ORDER BY a_adi " & AZ
        ' Sorting on the signed balance means ascending order puts the largest credit balances
        ' first, e.g. -50 comes before 20.
        If ComboBox2.Text = Sozlukde_Bul("Bakiyeye Göre", L_LISAN) Then Sql &= " ORDER BY  Borc - Alacak " & AZ

        DT = eyazdll4.SQL_TABLO(Sql, "VERI", True, True, True)

        If CheckBox2.Checked Then


            Sor = ""
            Cid = 0


            ' The same per-row maturity fill as in the opening-balance report, run against this
            ' table's rows.
            For Hk = 0 To DT.Rows.Count - 1 Step 1


                Dim TB As New genel.Cari_Bakiye_Vadesi
                TB.Cari_ID = NULN(DT, Hk, "a_id")
                TB.Hesapla()
                DT.Rows(Hk).Item("Vade_Tarih") = TB.BA_VADE
                DT.Rows(Hk).Item("Vade_Gun") = TB.BA_OGUN
                DT.Rows(Hk).Item("Borc_Vade") = TB.B_VADE
                DT.Rows(Hk).Item("Borc_Toplam") = TB.G_BORC
                DT.Rows(Hk).Item("Alacak_Vade") = TB.A_VADE
                DT.Rows(Hk).Item("Alacak_Toplam") = TB.G_ALAC
                DT.Rows(Hk).Item("Bakiye_Toplam") = TB.T_BAKI
                DT.Rows(Hk).Item("Bakiye_Tur") = TB.BA_TUR
                DT.Rows(Hk).Item("Vade_Fark") = TB.V_Fark
            Next Hk

        End If


        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        ' Shown with r_ctoptar.frx as an MDI child of F_ANA, with the prepared table passed as its
        ' data.
        FR.R_DOSYA = "r_ctoptar.frx"
        FR.R_VERI = DT
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()

        TextBox5.Focus()
    End Sub

#End Region

End Class
