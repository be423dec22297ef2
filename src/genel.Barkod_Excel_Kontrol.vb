' Shared helpers for stock, accounting, permission and Excel work, all running SQL through
' SQL_TABLO (queries) and SQL_KOS (commands) against tables named with the company prefix
' KUL.tfrm. Barkod_Yazdir loads one stock row, optionally merges an extra-unit barcode row into
' it, fills a label template file with its values, writes out.txt and hands that file to yaz.bat.
' Barkod_Fiyat_Guncelle spreads a new base price to a stock's unit barcodes and lots. Other
' routines check the account plan, the fiscal period and cash or bank rights, load
' field-permission tables into module-level DataTables, read .xls workbooks into a DataSet and
' turn a DataTable into a 2-D array.
Imports System.Drawing.Brushes
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Linq
Imports System.Net.Mail
Imports System.Data.OleDb
Imports AxCidv5CallerIdLib
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data.Filtering
Imports eyaz.eyazdll4

Partial Module genel


    Public Sub Barkod_Yazdir(ByVal LDF As String, ByVal EkBarkod As String, ByVal StokID As Long, ByVal BaskiAdet As Integer, ByVal KopyaAdet As Integer, ByVal TRKDON As Boolean)
        Dim DTST As New DataTable
        Dim DTEkBar As New DataTable


        Dim SQL As String = ""
        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi, a_aadi, a_birim, a_tur, a_ekod, a_eadi, a_okod, a_barkod, a_1birim, a_1brmcar, a_2birim, a_2brmcar, a_alkdvor, a_sakdvor, "
        SQL &= " a_aisk, a_sisk, a_acik, a_giren, a_cikan, a_kalan, a_afiyat, a_sfiyat, a_flkul, a_afliste, a_sfliste, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, "
        SQL &= " a_mtime, a_bloke, a_grup1, a_grup2, a_grup3, a_aon, a_son, a_afkurid, a_sfkurid, a_fcarp, a_yazar, a_yayinevi, a_malim, a_muretim_giris, "
        SQL &= " a_malim_iade, a_mdiger_giris, a_malim_indirim, a_msatis, a_msarf, a_mfire, a_msatis_iade, a_msatis_indirim, a_mdiger_cikis, a_otvid, a_kresim, a_bresim, "
        SQL &= " a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6,"
        SQL &= " a_kulrenk, a_kulbeden, a_kulkavala, a_renkid, a_renk, a_bedenid, a_kavalaid, a_refstokid, a_reftip, a_renkadi, a_beden, a_kavala ,"
        ' These four blank or zero columns give the row slots for the extra-unit values copied in
        ' below; a_ekbrmcar and a_ekbrmfiy start as 0.0 so they hold decimals.
        SQL &= " '' as a_ekbrmbarkod , '' as a_ekbirim, 0.0 AS a_ekbrmcar, 0.0 AS a_ekbrmfiy"
        SQL &= " FROM " & KUL.tfrm & "stok "
        SQL &= " WHERE a_id = " & StokID & ""
        DTST = SQL_TABLO(SQL)

        ' A missing stock shows a warning and stops before any file is touched.
        If DTST.Rows.Count <= 0 Then
            SORU("Uyarı", "Barkodu basılacak stok bulunamadı.")
            Exit Sub
        End If

        ' With an extra barcode, its unit, multiplier and price are read from stoklot by lot name
        ' and written over the placeholders of the single stock row.
        If EkBarkod <> "" Then
            SQL = ""
            SQL = "SELECT a_lotadi AS a_ekbrmbarkod, a_birim AS a_ekbirim, a_bcarp AS a_ekbrmcar, a_fiyat AS a_ekbrmfiy"
            SQL &= " FROM " & KUL.tfrm & "stoklot"
            SQL &= " WHERE        (a_lotadi = N'" & EkBarkod.Replace("'", "''") & "')"
            DTEkBar = SQL_TABLO(SQL)

            DTST.Rows(0).Item("a_ekbrmbarkod") = NULA(DTEkBar, 0, "a_ekbrmbarkod")
            DTST.Rows(0).Item("a_ekbirim") = NULA(DTEkBar, 0, "a_ekbirim")
            DTST.Rows(0).Item("a_ekbrmcar") = NULD(DTEkBar, 0, "a_ekbrmcar")
            DTST.Rows(0).Item("a_ekbrmfiy") = NULD(DTEkBar, 0, "a_ekbrmfiy")
        End If


        Dim TL, YTL, TASARIM, OKU As String
        Dim n As Integer

        Try
            ' File number 1 is used for the template, closed, then reused for out.txt, so the
            ' template must be fully read and closed first.
            FileOpen(1, LDF, OpenMode.Input)
            ' The whole template is read as one string; a read failure shows a message with the
            ' path and ends the routine.
            TASARIM = InputString(1, LOF(1))
            FileClose(1)
        Catch ex As Exception
            SORU("Hata : ", Sozlukde_Bul("barkod tasarım dosyası açılamadı  ", L_LISAN) & LDF)
            Exit Sub
        End Try
        Try
            ' out.txt is relative, so it is created in the process's current directory and
            ' overwritten on each call.
            FileOpen(1, "out.txt", OpenMode.Output)
        Catch ex As Exception
            SORU("Hata : ", Sozlukde_Bul("barkod dosyası oluşturulamıyor  ", L_LISAN) & "out.txt")
            Exit Sub
        End Try
        ' Each pass writes one complete filled copy of the template, so BaskiAdet 3 puts three
        ' labels in out.txt.
        For n = 1 To BaskiAdet
            OKU = TASARIM

            ' TL is the sale price times 1,000,000; where commas group thousands, a price of 1.5
            ' gives 1,500,000.00 and then 1 500 000.00 after the comma swap below.
            TL = Format(NULD(DTST, 0, "a_sfiyat") * 1000000, "###,##0.00")
            YTL = Format(NULD(DTST, 0, "a_sfiyat"), "###,##0.00")

            TL = TL.Replace(",", " ")
            YTL = YTL.Replace(",", " ")

            ' Tokens are replaced by plain substring search, so a new token whose text begins
            ' another token must be replaced after the longer one.
            OKU = OKU.Replace("@a_id", NULA(DTST, 0, "a_id"))
            OKU = OKU.Replace("@a_kod", NULA(DTST, 0, "a_kod"))
            OKU = OKU.Replace("@a_adi", NULA(DTST, 0, "a_adi"))
            OKU = OKU.Replace("@a_aadi", NULA(DTST, 0, "a_aadi"))
            OKU = OKU.Replace("@a_birim", NULA(DTST, 0, "a_birim"))
            OKU = OKU.Replace("@a_tur", NULA(DTST, 0, "a_tur"))
            OKU = OKU.Replace("@a_ekod", NULA(DTST, 0, "a_ekod"))
            OKU = OKU.Replace("@a_eadi", NULA(DTST, 0, "a_eadi"))
            OKU = OKU.Replace("@a_okod", NULA(DTST, 0, "a_okod"))
            OKU = OKU.Replace("@a_barkod", NULA(DTST, 0, "a_barkod"))
            OKU = OKU.Replace("@a_1birim", NULA(DTST, 0, "a_1birim"))
            OKU = OKU.Replace("@a_1brmcar", NULA(DTST, 0, "a_1brmcar"))
            OKU = OKU.Replace("@a_2birim", NULA(DTST, 0, "a_2birim"))
            OKU = OKU.Replace("@a_2brmcar", NULA(DTST, 0, "a_2brmcar"))
            OKU = OKU.Replace("@a_alkdvor", NULA(DTST, 0, "a_alkdvor"))
            OKU = OKU.Replace("@a_sakdvor", NULA(DTST, 0, "a_sakdvor"))
            OKU = OKU.Replace("@a_aisk", NULA(DTST, 0, "a_aisk"))
            OKU = OKU.Replace("@a_sisk", NULA(DTST, 0, "a_sisk"))
            OKU = OKU.Replace("@a_acik", NULA(DTST, 0, "a_acik"))
            OKU = OKU.Replace("@a_giren", NULA(DTST, 0, "a_giren"))
            OKU = OKU.Replace("@a_cikan", NULA(DTST, 0, "a_cikan"))
            OKU = OKU.Replace("@a_kalan", NULA(DTST, 0, "a_kalan"))

            OKU = OKU.Replace("@a_ekbirim", NULA(DTST, 0, "a_ekbirim"))
            OKU = OKU.Replace("@a_ekbrmcar", NULA(DTST, 0, "a_ekbrmcar"))
            OKU = OKU.Replace("@a_ekbrmfiy", NULA(DTST, 0, "a_ekbrmfiy"))

            OKU = OKU.Replace("@a_ekbrmbarkod", NULA(DTST, 0, "a_ekbrmbarkod"))

            OKU = OKU.Replace("@a_afiyat", Format(NULD(DTST, 0, "a_afiyat"), "###,##0.00"))
            OKU = OKU.Replace("@a_sfiyat", Format(NULD(DTST, 0, "a_sfiyat"), "###,##0.00"))

            OKU = OKU.Replace("@a_tl", TL.ToString)
            OKU = OKU.Replace("@a_ytl", YTL.ToString)

            OKU = OKU.Replace("@a_grup1", NULA(DTST, 0, "a_grup1"))
            OKU = OKU.Replace("@a_grup2", NULA(DTST, 0, "a_grup2"))
            OKU = OKU.Replace("@a_grup3", NULA(DTST, 0, "a_grup3"))

            OKU = OKU.Replace("@a_kresim", NULA(DTST, 0, "a_kresim"))
            OKU = OKU.Replace("@a_bresim", NULA(DTST, 0, "a_bresim"))

            OKU = OKU.Replace("@a_ofiyat1", Format(NULD(DTST, 0, "a_ofiyat1"), "###,##0.00"))
            OKU = OKU.Replace("@a_ofiyat2", Format(NULD(DTST, 0, "a_ofiyat2"), "###,##0.00"))
            OKU = OKU.Replace("@a_ofiyat3", Format(NULD(DTST, 0, "a_ofiyat3"), "###,##0.00"))
            OKU = OKU.Replace("@a_ofiyat4", Format(NULD(DTST, 0, "a_ofiyat4"), "###,##0.00"))
            OKU = OKU.Replace("@a_ofiyat5", Format(NULD(DTST, 0, "a_ofiyat5"), "###,##0.00"))
            OKU = OKU.Replace("@a_ofiyat6", Format(NULD(DTST, 0, "a_ofiyat6"), "###,##0.00"))

            OKU = OKU.Replace("@a_renkadi", NULA(DTST, 0, "a_renkadi"))
            OKU = OKU.Replace("@a_beden", NULA(DTST, 0, "a_beden"))
            OKU = OKU.Replace("@a_kavala", NULA(DTST, 0, "a_kavala"))


            OKU = OKU.Replace("@a_tarih", TTAR.TARIH)
            OKU = OKU.Replace("@a_saat", TTAR.SAAT)

            OKU = OKU.Replace("@a_kadet", KopyaAdet)


            ' Both the @a_tarih/@a_saat and @TARİH/@SAAT tokens take the same TTAR values, so
            ' templates may use either form.
            OKU = OKU.Replace("@TARİH", TTAR.TARIH)
            OKU = OKU.Replace("@SAAT", TTAR.SAAT)

            If TRKDON Then
                OKU = TURK(OKU)
            End If
            Print(1, OKU + vbNewLine)
        Next

        FileClose(1)

        ' Shell starts yaz.bat hidden and returns without waiting, so the message below shows
        ' while printing may still be running.
        Shell("yaz.bat out.txt", vbHide)
        SORU("Bilgi", "Barkodlar yazdırılıyor. ")

    End Sub

    ''' <summary>
    ''' Returns MuhKod only when that code exists in muhpln and its a_tur is not "A"; a missing code
    ''' or an "A" account returns an empty string.
    ''' </summary>
    Public Function MuhPlnVarYok(ByVal MuhKod As String) As String
        Dim SQL As String = ""
        Dim DT As New DataTable

        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi, a_tur"
        SQL &= " FROM " & KUL.tfrm & "muhpln"
        SQL &= " WHERE (a_kod=N'" & Replace(MuhKod, "'", "''") & "')"
        DT = SQL_TABLO(SQL)
        If DT.Rows.Count <> 0 Then
            If NULA(DT, 0, "a_tur") = "A" Then
                Return ""
            Else
                Return MuhKod
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Opens an .xls workbook through the Jet 4.0 provider and fills one DataSet table per schema
    ''' entry, named as the sheet or range.
    ''' </summary>
    Function GetDataFromExcel(ByVal a_sFilepath As String) As DataSet

        Dim cnExl As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & a_sFilepath & ";Extended Properties= Excel 8.0")

        Try
            ' An open failure is only written to the console and execution carries on.
            cnExl.Open()
        Catch ex As OleDbException
            Console.WriteLine(ex.Message)
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

        Dim dsTable As DataTable = New DataTable
        dsTable = cnExl.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)
        Dim ds As DataSet = New DataSet

        If dsTable IsNot Nothing OrElse dsTable.Rows.Count > 0 Then
            For iIndex As Integer = 0 To dsTable.Rows.Count - 1
                ' A sheet that fails to load is written to the console and skipped, so the DataSet
                ' can hold fewer tables than the workbook.
                Try
                    Dim sTable As String = dsTable.Rows(iIndex)("table_name").ToString()
                    Dim daExcel As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM [" + sTable + "]", cnExl)
                    daExcel.Fill(ds, sTable)
                Catch ex As DataException
                    Console.WriteLine(ex.Message)
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            Next
        End If
        cnExl.Close()

        Return ds
    End Function

    ''' <summary>
    ''' Builds an array with one more row than the table: row 0 holds column captions and row i
    ''' holds data row i - 1, so 2 rows by 3 columns give a 3 by 3 array.
    ''' </summary>
    Private Function GetData(ByVal a_dtData As DataTable) As Object(,)

        Dim objData(a_dtData.Rows.Count + 1 - 1, a_dtData.Columns.Count - 1) As Object
        Try
            '' Önce Sütun İsimlerini Ekliyoruz
            For iColumn As Integer = 0 To a_dtData.Columns.Count - 1
                objData(0, iColumn) = a_dtData.Columns(iColumn).Caption
            Next
            ' dtData and sData are reused only to get the Date and String types for the column
            ' checks and as scratch values.
            Dim dtData As New Date, sData As String = String.Empty

            '' Sonra Veritablosunun Değerlerini Ekliyoruz
            For iRow As Integer = 1 To a_dtData.Rows.Count
                For iColumn As Integer = 0 To a_dtData.Columns.Count - 1
                    If a_dtData.Columns(iColumn).DataType Is dtData.GetType Then
                        If Not a_dtData.Rows(iRow - 1)(iColumn) Is DBNull.Value Then
                            ' Date cells are reparsed from their text and written as
                            ' month/day/two-digit year with a 12-hour time and AM/PM designator.
                            Date.TryParse(a_dtData.Rows(iRow - 1)(iColumn).ToString, dtData)
                            objData(iRow, iColumn) = dtData.ToString("MM/dd/yy hh:mm tt")
                        Else
                            objData(iRow, iColumn) = a_dtData.Rows(iRow - 1)(iColumn)
                        End If
                    ElseIf a_dtData.Columns(iColumn).DataType Is sData.GetType Then
                        If Not a_dtData.Rows(iRow - 1)(iColumn) Is DBNull.Value Then
                            ' Only carriage returns are removed from text cells; line feeds stay.
                            sData = a_dtData.Rows(iRow - 1)(iColumn).ToString.Replace(vbCr, "")
                            objData(iRow, iColumn) = sData
                        Else
                            ' DBNull cells are copied as DBNull in every column type.
                            objData(iRow, iColumn) = a_dtData.Rows(iRow - 1)(iColumn)
                        End If
                    Else
                        objData(iRow, iColumn) = a_dtData.Rows(iRow - 1)(iColumn)
                    End If
                Next
            Next
        Catch ex As Exception
            ' On an error the cells not yet filled stay Nothing and the partly filled array is
            ' still returned.
            Console.WriteLine(ex.Message)
        End Try
        Return objData

    End Function
    ''' <summary>
    ''' Turns the account found by F_HP_ALTHESAP at level SEVIYE - 1 from type "A" to "T" when no
    ''' account code lies under it.
    ''' </summary>
    Public Sub Hesap_Turu_Kontrol(ByVal KOD As String, ByVal SEVIYE As Integer)
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim AltHesap As String = ""

        Dim _sinifmuh As New sinifmuh
        AltHesap = _sinifmuh.F_HP_ALTHESAP(KOD, SEVIYE - 1)

        SQL = ""
        SQL = "SELECT a_id , a_adi, a_kod, a_tur"
        SQL &= " FROM " & KUL.tfrm & "muhpln"
        SQL &= " WHERE(a_kod = N'" & Replace(AltHesap, "'", "''") & "')"
        DT = SQL_TABLO(SQL)

        If NULA(DT, 0, "a_tur") = "A" Then
            SQL = ""
            SQL = "SELECT a_id , a_adi, a_kod, a_tur"
            SQL &= " FROM " & KUL.tfrm & "muhpln"
            ' The pattern requires a dot after the code, so for 120 it matches 120.01 but not
            ' 1201.
            SQL &= " WHERE(a_kod LIKE N'" & Replace(AltHesap, "'", "''") & ".%')"
            DT = SQL_TABLO(SQL)
            If DT.Rows.Count = 0 Then
                SQL = ""
                SQL = "UPDATE " & KUL.tfrm & "muhpln"
                SQL &= " SET "
                SQL &= " a_tur = 'T'"
                SQL &= " WHERE(a_kod = N'" & Replace(AltHesap, "'", "''") & "')"
                SQL_KOS(SQL)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rewrites the prices of a stock's unit barcodes and lots as Fiyat times each multiplier, e.g.
    ''' Fiyat 2.5 with multiplier 12 gives 30.
    ''' </summary>
    Public Sub Barkod_Fiyat_Guncelle(ByVal StokID As Long, ByVal Fiyat As Double)

        Dim DT As New DataTable
        Dim SQL As String = ""

        SQL = ""
        SQL = "SELECT  a_1brmcar, a_2brmcar, a_1brmbar, a_1brmfiy, a_2brmbar, a_2brmfiy"
        SQL &= " FROM " & KUL.tfrm & "stok"
        SQL &= " WHERE a_id=" & StokID
        DT = SQL_TABLO(SQL)

        ' A unit is updated only when it has a barcode; a zero multiplier is first set to 1 so the
        ' price becomes Fiyat itself.
        If NULA(DT, 0, "a_1brmbar") <> "" Then
            If NULD(DT, 0, "a_1brmcar") = 0 Then
                SQL = ""
                SQL = "UPDATE " & KUL.tfrm & "stok"
                SQL &= " SET "
                SQL &= "   a_1brmcar   =  1"
                SQL &= " , a_1brmfiy   =   " & Fiyat & " "
                SQL &= " WHERE a_id=" & StokID
                SQL_KOS(SQL)
            Else
                SQL = ""
                SQL = "UPDATE " & KUL.tfrm & "stok"
                SQL &= " SET "
                SQL &= " a_1brmfiy   =   " & Fiyat * NULD(DT, 0, "a_1brmcar") & " "
                SQL &= " WHERE a_id=" & StokID
                SQL_KOS(SQL)
            End If
        End If

        If NULA(DT, 0, "a_2brmbar") <> "" Then
            If NULD(DT, 0, "a_2brmcar") = 0 Then
                SQL = ""
                SQL = "UPDATE " & KUL.tfrm & "stok"
                SQL &= " SET "
                SQL &= "   a_2brmcar   =  1"
                SQL &= " , a_2brmfiy   =   " & Fiyat & " "
                SQL &= " WHERE a_id=" & StokID
                SQL_KOS(SQL)
            Else
                SQL = ""
                SQL = "UPDATE " & KUL.tfrm & "stok"
                SQL &= " SET "
                SQL &= " a_2brmfiy   =   " & Fiyat * NULD(DT, 0, "a_2brmcar") & " "
                SQL &= " WHERE a_id=" & StokID
                SQL_KOS(SQL)
            End If
        End If

        ' Every lot of the stock is updated one by one, keyed by stock id and lot name.
        SQL = ""
        SQL = "SELECT a_bcarp, a_lotadi"
        SQL &= " FROM " & KUL.tfrm & "stoklot"
        SQL &= " WHERE a_sid=" & StokID
        DT = SQL_TABLO(SQL)

        Dim n As Integer
        For n = 0 To DT.Rows.Count - 1
            If NULD(DT, n, "a_bcarp") = 0 Then
                SQL = ""
                SQL = "UPDATE " & KUL.tfrm & "stoklot"
                SQL &= " SET "
                SQL &= "   a_bcarp   =  1"
                SQL &= " , a_fiyat   =   " & Fiyat & " "
                SQL &= " WHERE a_sid=" & StokID & " AND a_lotadi=N'" & Replace(NULA(DT, n, "a_lotadi"), "'", "''") & "'"
                SQL_KOS(SQL)
            Else
                SQL = ""
                SQL = "UPDATE " & KUL.tfrm & "stoklot"
                SQL &= " SET "
                SQL &= "  a_fiyat   =   " & Fiyat * NULD(DT, n, "a_bcarp") & " "
                SQL &= " WHERE a_sid=" & StokID & " AND a_lotadi=N'" & Replace(NULA(DT, n, "a_lotadi"), "'", "''") & "'"
                SQL_KOS(SQL)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns False with a message only when the user's cash or bank is fixed and RefID is not the
    ''' assigned one; any other Tur returns True.
    ''' </summary>
    Public Function KasaBanka_Yetki_Kontrol(ByVal Tur As String, ByVal RefID As Long) As Boolean
        Dim SQL As String = ""
        Dim DT As New DataTable

        SQL = ""
        SQL = "SELECT a_userid, a_kasaid, a_bankaid,"
        SQL &= "  a_degkasa, a_degbank"
        SQL &= " FROM tbl_userfrm"
        ' tbl_userfrm has no company prefix and is filtered by user code and firm, both passed
        ' through Val.
        SQL &= " WHERE (a_userid = " & Val(KUL.KOD) & ") AND (a_firma = " & Val(KUL.FIRMA) & ")"
        DT = SQL_TABLO(SQL)

        Select Case Tur
            Case "Kasa"
                ' a_degkasa equal to XL_Hayir marks the cash account as fixed for this user, so
                ' only a_kasaid may be used.
                If NULA(DT, 0, "a_degkasa") = XL_Hayir Then  'KASA SABİT ise
                    If NULN(DT, 0, "a_kasaid") <> RefID Then
                        MKUTU("İşlem Yapmak İstediğiniz Kasaya Yetkiniz Yoktur", , "Uyarı")
                        Return False
                    End If
                End If
            Case "Banka"
                If NULA(DT, 0, "a_degbank") = XL_Hayir Then  'BANKA SABİT ise
                    If NULN(DT, 0, "a_bankaid") <> RefID Then
                        MKUTU("İşlem Yapmak İstediğiniz Bankaya Yetkiniz Yoktur", , "Uyarı")
                        Return False
                    End If
                End If
        End Select


        Return True
    End Function


    ''' <summary>
    ''' Loads this user's stock and current-account field permissions into DTStokAlanYetki and
    ''' DTCariAlanYetki, ordered by tab code.
    ''' </summary>
    Public Sub Cari_Stok_Alan_Yetki(ByVal UserId As String, ByVal FirmaID As String)

        ' Parameter 114 switches the feature on; when it is zero the two tables are left as they
        ' were.
        If Val(Parametre(-1, "114")) <> 0 Then

            Dim S As String = ""
            S = ""
            S = "SELECT a_tabkod, a_yetki, a_name"
            S &= " FROM tbl_yetki_stok "
            S &= " WHERE a_userid = " & Val(UserId) & " "
            S &= " AND a_firmaid = " & Val(FirmaID) & " "
            S &= " ORDER BY a_tabkod"
            DTStokAlanYetki = SQL_TABLO(S)

            S = ""
            S = "SELECT a_tabkod, a_yetki, a_name"
            S &= " FROM tbl_yetki_cari "
            S &= " WHERE a_userid = " & Val(UserId) & " "
            S &= " AND a_firmaid = " & Val(FirmaID) & " "
            S &= " ORDER BY a_tabkod"
            DTCariAlanYetki = SQL_TABLO(S)
        End If

    End Sub

    ''' <summary>
    ''' Accepts IslTar only inside KUL.btar through KUL.star, both days included, showing a low or
    ''' high warning otherwise.
    ''' </summary>
    Public Function MaliDonemKontrol(ByVal IslTar As String) As Boolean

        Dim d1 As Date = KUL.btar
        Dim d2 As Date = KUL.star
        ' IslTar is converted to Date implicitly, so text that is not a valid date throws an
        ' InvalidCastException here.
        Dim d3 As Date = IslTar

        ' s is the days from the period start to the record date and b the days from the period
        ' end; a date on either boundary gives 0 and passes.
        Dim s As Long = DateDiff(DateInterval.Day, d1, d3)
        Dim b As Long = DateDiff(DateInterval.Day, d2, d3)
        If s < 0 Then
            SORU("Uyarı", Sozlukde_Bul("Kayıt mali dönem dışında (küçük)", L_LISAN) & vbCrLf & KUL.btar & " - " & KUL.star)
            Return False
        Else
            If b > 0 Then
                SORU("Uyarı", Sozlukde_Bul("Kayıt mali dönem dışında (büyük)", L_LISAN) & vbCrLf & KUL.btar & " - " & KUL.star)
                Return False
            Else
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' Deletes the stokparti rows whose type, record id, line number and stock id all match; no
    ''' rows matching is not reported.
    ''' </summary>
    Public Sub Stok_Lot_Sil(ByVal Tur As Integer, ByVal ID As Long, ByVal Sira As Long, ByVal StokID As Long)
        Dim sql As String = ""

        sql = "DELETE "
        sql &= " FROM " & KUL.tfrm & "stokparti"
        sql &= " WHERE "
        sql &= " (a_tur = " & Tur & ") AND "
        sql &= " (a_id = " & ID & ") AND "
        sql &= " (a_sira = " & Sira & ") AND "
        sql &= " (a_stok_id = " & StokID & ")"
        SQL_KOS(sql)

    End Sub
End Module
