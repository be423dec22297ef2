' A form for copying a stock document (master row plus detail rows) into a new document of a type
' the user picks. The caller sets XTUR and XID, and Load fills DGV1 with the target types SGFAT,
' SCFAT, SCIRS and SGIRS from the maxid table. Button24 maps the source type code to source tables
' and the selected row to target tables and a new number. It then checks the account permission
' and package-stock lines, and inserts the master row before the detail rows. SCFIS and SGFIS
' sources take a separate detail path that also resets the account and the VAT rates.
Imports eyaz.eyazdll4

Public Class Evrak_Kopyala
    ''' <summary>
    ''' Numeric type of the source document; Button24 reads the maxid row whose a_id equals this
    ''' value, and it is also matched against a_tur in the source tables, so it must be set before
    ''' the copy button is pressed.
    ''' </summary>
    Public XTUR As Long = 0
    ''' <summary>
    ''' Id of the source document; together with XTUR it selects the one master row and its detail
    ''' rows to copy.
    ''' </summary>
    Public XID As Long = 0
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Closes the form without writing anything.
        Me.Dispose()
    End Sub
    Private Sub Evrak_Kopyala_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sql$ = ""
        Dim TBL As New DataTable
        Dim fnt = New Font("Arial", 8, FontStyle.Bold)
        Dim Izgara As New eyaz.eyazdll4.IZGARA2
        With Izgara
            ' Columns are bound by the a_* names, so they must stay in step with the column list
            ' in the SELECT below; the a_id shown here becomes the new document's a_tur.
            .Kolon_Ekle(DGV1, "T", 0, "Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
            .Kolon_Ekle(DGV1, "T", 1, "Tür", "a_tur", 100, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
            .Kolon_Ekle(DGV1, "T", 2, "Adı", "a_adi", 200, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            .Kolon_Ekle(DGV1, "T", 3, "G/C", "a_gc", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            .Kolon_Ekle(DGV1, "T", 4, "Değer", "a_deger", 0, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            KOLON_OKU("DGV1", DGV1, Me)
        End With
        ' Only these four codes are loaded, so whichever row is selected, each Select Case in
        ' Button24 finds a matching Case.
        sql = "SELECT a_id, a_tur, a_adi, a_gc, a_deger"
        sql &= " FROM " & KUL.tper & "maxid"
        sql &= " WHERE ("
        sql &= " a_tur = N'SGFAT' OR"
        sql &= " a_tur = N'SCFAT' OR"
        sql &= " a_tur = N'SCIRS' OR"
        sql &= " a_tur = N'SGIRS')"
        sql &= " ORDER BY a_tur, a_adi"
        ' The DataTable is bound straight to the grid; Button24 later reads the current row
        ' through NULA/NULN on DGV1.
        TBL = eyaz.eyazdll4.SQL_TABLO(sql, "FTUR", False, False, False)
        DGV1.DataSource = TBL
    End Sub
    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Dim sql$ = ""
        Dim TABLO As New DataTable
        Dim TUR As New DataTable
        Dim CARI As New DataTable

        Dim OLUSAN_ANA_TUR As Int64 = 0
        Dim OLUSAN_ANA_ID As Int64 = 0
        Dim OLUSAN_ALT_TUR As Int64 = 0
        Dim OLUSAN_ALT_ID As Int64 = 0

        Dim OLUSAN_ANA_EVRAK_NO$ = ""
        Dim KAYNAK_ANA_TABLO$ = ""
        Dim KAYNAK_ALT_TABLO$ = ""
        Dim HEDEF_ANA_TABLO$ = ""
        Dim HEDEF_ALT_TABLO$ = ""

        Dim K As Integer = 0

        ' The wait cursor is set here, and every exit path below calls FARE(Me, 0) before leaving.
        Call FARE(Me, 1)
        sql = ""
        sql = "SELECT a_id, a_tur"
        sql &= " FROM " & KUL.tper & "maxid"
        ' Turns the numeric source type into its code (for example SCFAT). Only that code is
        ' tested by the four blocks below.
        sql &= " WHERE(a_id = " & XTUR & ")"
        TUR = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)
        'ALIM BELGESİ KOPYALANIYOR
        If NULA(TUR, 0, "a_tur") = "SCFAT" Or NULA(TUR, 0, "a_tur") = "SCIRS" Then
            KAYNAK_ANA_TABLO = "stkcmas"
            KAYNAK_ALT_TABLO = "stkcdet"
            ' Reads the selected grid row, so DGV1 must have a current cell whenever one of these
            ' blocks runs.
            Select Case NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
                Case "SCFAT"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    ' The new document's type is the maxid a_id of the selected row. Its number
                    ' comes from the MAX_FIS_ call for that code, so each Case must call the
                    ' counter that matches its own code.
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SCFAT(OLUSAN_ANA_TUR, 1)
                    ' Built as type-id-user code; for example, type 20, number 157 and KUL.KOD "A"
                    ' give "20-157-A", which is later written to both a_kod and a_bno.
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkcmas"
                    HEDEF_ALT_TABLO = "stkcdet"
                Case "SGFAT"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SGFAT(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkgmas"
                    HEDEF_ALT_TABLO = "stkgdet"
                Case "SCIRS"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SCIRS(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkcmas"
                    HEDEF_ALT_TABLO = "stkcdet"
                Case "SGIRS"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SGIRS(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkgmas"
                    HEDEF_ALT_TABLO = "stkgdet"
            End Select
        End If
        'SATIŞ BELGESİ KOPYALANIYOR
        If NULA(TUR, 0, "a_tur") = "SGFAT" Or NULA(TUR, 0, "a_tur") = "SGIRS" Then
            ' A source of SGFAT or SGIRS is read from stkgmas/stkgdet; target choice is as above.
            KAYNAK_ANA_TABLO = "stkgmas"
            KAYNAK_ALT_TABLO = "stkgdet"
            Select Case NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
                Case "SCFAT"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SCFAT(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkcmas"
                    HEDEF_ALT_TABLO = "stkcdet"
                Case "SGFAT"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SGFAT(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkgmas"
                    HEDEF_ALT_TABLO = "stkgdet"
                Case "SCIRS"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SCIRS(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkcmas"
                    HEDEF_ALT_TABLO = "stkcdet"
                Case "SGIRS"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SGIRS(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkgmas"
                    HEDEF_ALT_TABLO = "stkgdet"
            End Select
        End If
        'GİRNO ALIŞ BELGESİ KOPYALANIYOR
        If NULA(TUR, 0, "a_tur") = "SCFIS" Then
            ' A source of SCFIS is read from stkhmas/stkhdet; its detail rows are copied by the
            ' separate block near the end.
            KAYNAK_ANA_TABLO = "stkhmas"
            KAYNAK_ALT_TABLO = "stkhdet"
            Select Case NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
                Case "SCFAT"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SCFAT(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkcmas"
                    HEDEF_ALT_TABLO = "stkcdet"
                Case "SGFAT"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SGFAT(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkgmas"
                    HEDEF_ALT_TABLO = "stkgdet"
                Case "SCIRS"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SCIRS(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkcmas"
                    HEDEF_ALT_TABLO = "stkcdet"
                Case "SGIRS"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SGIRS(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkgmas"
                    HEDEF_ALT_TABLO = "stkgdet"
            End Select
        End If
        'GİRNO SATIŞ BELGESİ KOPYALANIYOR
        If NULA(TUR, 0, "a_tur") = "SGFIS" Then
            ' A source of SGFIS also reads stkhmas/stkhdet and takes the same separate detail path
            ' as SCFIS.
            KAYNAK_ANA_TABLO = "stkhmas"
            KAYNAK_ALT_TABLO = "stkhdet"
            Select Case NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
                Case "SCFAT"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SCFAT(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkcmas"
                    HEDEF_ALT_TABLO = "stkcdet"
                Case "SGFAT"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SGFAT(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkgmas"
                    HEDEF_ALT_TABLO = "stkgdet"
                Case "SCIRS"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SCIRS(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkcmas"
                    HEDEF_ALT_TABLO = "stkcdet"
                Case "SGIRS"
                    OLUSAN_ANA_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
                    OLUSAN_ANA_ID = eyaz.eyazdll4.TSAY.MAX_FIS_SGIRS(OLUSAN_ANA_TUR, 1)
                    OLUSAN_ANA_EVRAK_NO = OLUSAN_ANA_TUR & "-" & OLUSAN_ANA_ID & "-" & KUL.KOD
                    HEDEF_ANA_TABLO = "stkgmas"
                    HEDEF_ALT_TABLO = "stkgdet"
            End Select
        End If

        ' Gets the account of the source document. The permission check below uses it together
        ' with the new document type.
        sql = "" : sql = "SELECT a_cari_id"
        sql &= " FROM " & KUL.tper & KAYNAK_ANA_TABLO
        sql &= " WHERE a_id=" & XID & " AND a_tur=" & XTUR
        CARI = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)
        'CARI ÇALISMA İZİNİ YOK İSE KOPYALAMA DURDURULUR
        If Val(eyaz.eyazdll4.Parametre(-1, "098")) = 1 Then 'CARI BAZLI KAYIT IZINLENDI
            If CariIslemKontrol(eyaz.eyazdll4.NULN(CARI, 0, "a_cari_id"), OLUSAN_ANA_TUR) = False Then Call FARE(Me, 0) : Exit Sub
        End If
        ' SQL expressions, not values. SBRMFIY is placed in the a_brmfiy slot and FIYAT in the
        ' a_sbrmfiy slot of the detail SELECT.
        Dim FIYAT As String = String.Empty
        Dim SBRMFIY As String = String.Empty
        'FİYAT KONTROLÜ  KDV Kullanılmısa. Formatlama
        If (OLUSAN_ANA_TUR = 10 Or OLUSAN_ANA_TUR = 12 Or OLUSAN_ANA_TUR = 54 Or OLUSAN_ANA_TUR = 40 Or OLUSAN_ANA_TUR = 94 Or OLUSAN_ANA_TUR = 98) And (XTUR = 10 Or XTUR = 12 Or XTUR = 54 Or XTUR = 40 Or XTUR = 94 Or XTUR = 98) Then
            FIYAT = "a_sbrmfiy"
            SBRMFIY = "a_brmfiy"
        ElseIf (OLUSAN_ANA_TUR <> 10 And OLUSAN_ANA_TUR <> 12 And OLUSAN_ANA_TUR <> 54 And OLUSAN_ANA_TUR <> 40 And OLUSAN_ANA_TUR <> 94 And OLUSAN_ANA_TUR <> 98) And (XTUR <> 10 And XTUR <> 12 And XTUR <> 54 And XTUR <> 40 And XTUR <> 94 And XTUR <> 98) Then
            FIYAT = "a_sbrmfiy"
            SBRMFIY = "a_brmfiy"
        ElseIf (OLUSAN_ANA_TUR <> 10 And OLUSAN_ANA_TUR <> 12 And OLUSAN_ANA_TUR <> 54 And OLUSAN_ANA_TUR <> 40 And OLUSAN_ANA_TUR <> 94 And OLUSAN_ANA_TUR <> 98) And (XTUR = 10 Or XTUR = 12 Or XTUR = 54 Or XTUR = 40 Or XTUR = 94 Or XTUR = 98) Then
            ' The source type is in the group and the target type is not, so prices are divided by
            ' (1 + a_kdv/100). For example, XTUR 10 with a target type of 20 lands here.
            FIYAT = "a_sbrmfiy /( 1 + (a_kdv/100))"
            SBRMFIY = "a_brmfiy /( 1 + (a_kdv/100))"
        ElseIf (OLUSAN_ANA_TUR = 10 Or OLUSAN_ANA_TUR = 12 Or OLUSAN_ANA_TUR = 54 Or OLUSAN_ANA_TUR = 40 Or OLUSAN_ANA_TUR = 94 Or OLUSAN_ANA_TUR = 98) And (XTUR <> 10 And XTUR <> 12 And XTUR <> 54 And XTUR <> 40 And XTUR <> 94 And XTUR <> 98) Then
            ' The target type is in the group and the source type is not, so prices are multiplied
            ' by the same VAT factor.
            FIYAT = "a_sbrmfiy * ( 1 + (a_kdv/100))"
            SBRMFIY = "a_brmfiy * ( 1 + (a_kdv/100))"
        End If
        'PAKET STOK KONTROLÜ
        Dim MyDataTable As DataTable
        Dim paketstokductable As Integer = 0
        ' The package-stock check runs only when the target detail table is stkgdet. For other
        ' targets, the count stays 0 and the copy goes ahead.
        If HEDEF_ALT_TABLO = "stkgdet" Then
            ' Counts source detail lines whose a_reftur is set to something other than 'RBK'. One
            ' such line is enough to block the copy.
            sql = "SELECT count(a_reftur) as kontrol FROM  " & KUL.tper & KAYNAK_ALT_TABLO & " WHERE a_id = " & XID & " AND a_tur = " & XTUR & " and (a_reftur is NOT NULL AND a_reftur <> 'RBK')"
            MyDataTable = SQL_TABLO_2005(sql)
            paketstokductable = eyaz.eyazdll4.NULN(MyDataTable, 0, "kontrol")
        End If
        'Paket stok kıtuselerı mevcutsa kopyalamaya musaade edılmıyor.
        If paketstokductable < 1 Then
            'ANA TABLO
            sql = ""
            ' The master row is inserted first, with INSERT ... SELECT from the source master, so
            ' the database copies the values without round-tripping them through the client.
            sql = "INSERT INTO " & KUL.tper & HEDEF_ANA_TABLO
            sql &= " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_irsaliye, a_irsaliyetar, a_vadetarihi, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_otvtop, "
            sql &= " a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_ciktur, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_personel, "
            sql &= " a_fattur, a_katur, a_kayer, a_taksay, a_komtut, a_kdvtevora, a_kdvtevtut, a_kdvyuv, a_yer, a_yerid, a_yertur, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_indirtop, "
            sql &= " a_masraftop, a_oivt, a_did, a_dkur, a_dtut, a_sube_id, a_kalisktop)"
            ' Only the type, number, a_kod and a_bno are replaced; a_bloke and a_kesin are forced
            ' to 0, and every other master column is copied as it stands, including creation and
            ' modification fields.
            sql &= " SELECT " & OLUSAN_ANA_TUR & " As a_tur, " & OLUSAN_ANA_ID & " As a_id, N'" & OLUSAN_ANA_EVRAK_NO & "' As a_kod, N'" & OLUSAN_ANA_EVRAK_NO & "' As a_bno, a_ack, a_tarih, a_irsaliye, a_irsaliyetar, a_vadetarihi, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_otvtop, "
            sql &= " a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, 0 As a_bloke, 0 As a_kesin, a_ciktur, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_personel, "
            sql &= " a_fattur, a_katur, a_kayer, a_taksay, a_komtut, a_kdvtevora, a_kdvtevtut, a_kdvyuv, a_yer, a_yerid, a_yertur, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_indirtop, "
            sql &= " a_masraftop, a_oivt, a_did, a_dkur, a_dtut, a_sube_id, a_kalisktop"
            ' The alias adds "_1" to the source table name; the WHERE clause uses XTUR and XID to
            ' pick the single source document.
            sql &= " FROM " & KUL.tper & KAYNAK_ANA_TABLO & " AS " & KUL.tper & KAYNAK_ANA_TABLO & "_1"
            sql &= " WHERE (a_tur = " & XTUR & ") AND (a_id = " & XID & ")"
            ' Detail rows are inserted only after SQL_KOS reports that the master insert
            ' succeeded.
            If SQL_KOS(sql, False) = True Then
                'ALT TABLO
                sql = "" : sql = "INSERT INTO " & KUL.tper & HEDEF_ALT_TABLO
                sql &= " (a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
                sql &= " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh,  "
                sql &= " a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_sube_id, a_gsisko, a_gsiskt, a_refsira,a_reftur)"
                ' Each detail line keeps its a_sira but gets the new type and number. The price
                ' columns take the expressions chosen above, so a_kdv and a_kdvtut are copied
                ' unconverted.
                sql &= " SELECT  " & OLUSAN_ANA_TUR & " As a_tur, " & OLUSAN_ANA_ID & " AS a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik," & SBRMFIY & " AS a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
                sql &= " a_durum, a_perid, a_atar, 0 As a_bloke, 0 As a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, "
                ' a_fattur and a_fatid are also pointed at the new document, so the copied lines
                ' refer to it instead of the source.
                sql &= " " & OLUSAN_ANA_TUR & " As a_fattur, " & OLUSAN_ANA_ID & " As a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik," & FIYAT & " AS  a_sbrmfiy, a_oivy, a_oivt, a_sube_id, a_gsisko, a_gsiskt, a_refsira,a_reftur"
                sql &= " FROM " & KUL.tper & KAYNAK_ALT_TABLO & " AS " & KUL.tper & KAYNAK_ALT_TABLO & "_1"
                sql &= " WHERE (a_tur = " & XTUR & ") AND (a_id = " & XID & ")"
                ' AndAlso short-circuits, so for SGFIS and SCFIS sources this detail insert is
                ' never run. Those sources get their detail rows from the block further down.
                If NULA(TUR, 0, "a_tur") <> "SGFIS" AndAlso NULA(TUR, 0, "a_tur") <> "SCFIS" AndAlso SQL_KOS(sql, False) = False Then
                    MKUTU("Evrak kopyalanamadı !", "T", "UYARI")
                    Call FARE(Me, 0)
                    Exit Sub

                End If
            Else
                ' Reached when the master insert fails; nothing else has been written by this
                ' method at that point.
                MKUTU("Evrak kopyalanamadı !", "T", "UYARI")
                Call FARE(Me, 0)
                Exit Sub
            End If
        Else
            ' Kopyalanmak istenen belge Paket stok to Kalem olmus.
            ' Kalemleri Paket stoklara kopyalanmaz.
            MKUTU("Kopyalanmak istenen belge paket stok içeriyor." & vbNewLine & "Bu belge alım belgelerine kopyalanamaz !", "T", "UYARI")
            ' Exits before anything has been written. The wait cursor set by FARE(Me, 1) is
            ' reset first.
            Call FARE(Me, 0)
            Exit Sub
        End If

        'GİRNO KONUSMA
        If NULA(TUR, 0, "a_tur") = "SGFIS" Or NULA(TUR, 0, "a_tur") = "SCFIS" Then
            'ALT TABLO
            sql = "" : sql = "INSERT INTO " & KUL.tper & HEDEF_ALT_TABLO
            ' For SCFIS and SGFIS sources, detail rows are inserted here only. Prices are copied
            ' without the conversion above, and a_gsisko, a_gsiskt, a_refsira and a_reftur are not
            ' included.
            sql &= " (a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
            ' The column list ends at a_sube_id, so the copied lines get whatever the target table
            ' gives a_gsisko, a_gsiskt, a_refsira and a_reftur.
            sql &= " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, "
            sql &= " a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_sube_id)"
            sql &= " SELECT  " & OLUSAN_ANA_TUR & " As a_tur, " & OLUSAN_ANA_ID & " AS a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
            sql &= " a_durum, a_perid, a_atar, 0 As a_bloke, 0 As a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh,  "
            sql &= " " & OLUSAN_ANA_TUR & " As a_fattur, " & OLUSAN_ANA_ID & " As a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_sube_id"
            sql &= " FROM " & KUL.tper & KAYNAK_ALT_TABLO & " AS " & KUL.tper & KAYNAK_ALT_TABLO & "_1"
            sql &= " WHERE (a_tur = " & XTUR & ") AND (a_id = " & XID & ")"
            ' A failure here stops the method after the master row has already been inserted.
            If SQL_KOS(sql, False) = False Then
                MKUTU("Evrak kopyalanamadı !", "T", "UYARI")
                Call FARE(Me, 0)
                Exit Sub

            End If

            ' For SCFIS and SGFIS sources, both the new master row and its detail rows are given
            ' account 1, in place of the account copied from the source.
            sql = "" : sql = "UPDATE " & KUL.tper & HEDEF_ANA_TABLO
            sql &= " SET a_cari_id = 1"
            sql &= " WHERE (a_tur = " & OLUSAN_ANA_TUR & ") AND (a_id = " & OLUSAN_ANA_ID & ")"
            ' The results of the remaining updates are not checked.
            Call SQL_KOS(sql, False)

            sql = "" : sql = "UPDATE " & KUL.tper & HEDEF_ALT_TABLO
            sql &= " SET a_cari_id = 1"
            sql &= " WHERE (a_tur = " & OLUSAN_ANA_TUR & ") AND (a_id = " & OLUSAN_ANA_ID & ")"
            Call SQL_KOS(sql, False)

            ' TUR is reused for the new detail rows. From here on it no longer holds the source
            ' type code, so nothing after this point can test that code through TUR.
            sql = "" : sql = "SELECT a_tur, a_id, a_sira, a_stok_id, a_kdv"
            sql &= " FROM " & KUL.tper & HEDEF_ALT_TABLO
            sql &= " WHERE (a_tur = " & OLUSAN_ANA_TUR & ") AND (a_id = " & OLUSAN_ANA_ID & ")"
            TUR = SQL_TABLO(sql, "t", False, False, False)
            ' Each new detail line is updated on its own, keyed by type, number and a_sira, since
            ' a_sira was copied unchanged from the source.
            For K = 0 To TUR.Rows.Count - 1
                sql = "" : sql = "UPDATE " & KUL.tper & HEDEF_ALT_TABLO
                ' The VAT rate is looked up per line: VT_BILGI returns a_sakdvor of the stock row
                ' whose a_id is the line's a_stok_id. Val turns a value with no leading number
                ' into 0.
                sql &= " SET a_kdv = " & Val(VT_BILGI(KUL.tfrm & "stok", "a_id", "a_sakdvor", eyaz.eyazdll4.NULN(TUR, K, "a_stok_id")))
                sql &= " WHERE (a_tur = " & OLUSAN_ANA_TUR & ") AND (a_id = " & OLUSAN_ANA_ID & ") AND (a_sira = " & eyaz.eyazdll4.NULN(TUR, K, "a_sira") & ") "
                Call SQL_KOS(sql, False)
            Next
        End If

        ' Resets the cursor set at the start before the closing message is shown.
        Call FARE(Me, 0)
        ' Every path that reaches here has passed the package-stock check, since the other branch
        ' exits before writing.
        If paketstokductable < 1 Then
            SORU("Bilgi", "Evrak Kopyalama Tamamlandı.", "T")
        End If

        ' The form closes after the copy. The results of the update calls are not
        ' checked first.
        Me.Dispose()
    End Sub
End Class
