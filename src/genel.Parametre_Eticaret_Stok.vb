' Shared helpers for connection details, licence data, keyboard focus order and program settings,
' plus a class that writes one product record and its group hierarchy into the e-commerce
' database. Licence details come from two registry values, which are then matched against sale
' rows in the WBSQL database. Settings live in tbl_parametre: reads filter by user, while writes
' try an UPDATE and fall back to an INSERT under user -1. ETICARET keeps product values in public
' fields. STOK_EKLE and STOK_GUNCELLE first make sure the named groups exist and then write all
' fields to tbl_urun. The target row is chosen by ESTOK01ID, which STOK_GETIR or a successful
' STOK_EKLE sets.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports eyaz.eyazdll4

Partial Module genel

    ''' <summary>
    ''' Builds "SQL_DB:server@database" from the B_SQL connection string. For example, "Data
    ''' Source=SRV1;Initial Catalog=STOK;..." gives "SQL_DB:SRV1@STOK". A part whose key is absent
    ''' stays empty.
    ''' </summary>
    Function SQL_DB_Bilgi() As String

        Dim Kos As String = ""
        Kos = B_SQL

        Dim BirNo As Long = 0
        Dim IkiNo As Long = 0
        Dim Dizi As String = ""
        Dim DBSERVER As String = ""
        Dim DBName As String = ""

        Try
            ' The offset 12 is the length of "Data Source=", so Mid starts at the value. A value
            ' with no semicolon after it leaves IkiNo at 0, which makes the length negative; Mid
            ' then throws, and the catch leaves that part empty.
            BirNo = InStr(Kos, "Data Source=")
            IkiNo = InStr(BirNo + 1, Kos, ";", 1)
            If BirNo > 0 Then DBSERVER = Mid(Kos, BirNo + 12, IkiNo - BirNo - 12)
        Catch ex As Exception
        End Try

        Try
            ' The offset 16 is the length of "Initial Catalog=". The second search reuses BirNo
            ' and IkiNo, so the two Try blocks are independent.
            BirNo = InStr(Kos, "Initial Catalog=")
            IkiNo = InStr(BirNo + 1, Kos, ";", 1)
            If BirNo > 0 Then DBName = Mid(Kos, BirNo + 16, IkiNo - BirNo - 16)
        Catch ex As Exception
        End Try

        Dizi = "SQL_DB:" + DBSERVER + "@" + DBName

        Return Dizi
    End Function

    ''' <summary>
    ''' True when Lisans_Table holds at least one row whose a_menukod equals Menu_Kod. Any error,
    ''' such as a filter expression broken by a quote inside Menu_Kod, gives False instead of
    ''' throwing.
    ''' </summary>
    Function Lisans_Yetki(ByVal Menu_Kod As String) As Boolean
        Try
            Dim rows As DataRow() = Lisans_Table.[Select]("a_menukod = '" & Menu_Kod & "'")
            If rows.Length > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Licence code and password are read from HKLM and used to find a sale with status 2 in the
    ''' WBSQL database; the first matching row fills the rest. A missing key (rk becomes Nothing), a
    ''' failed query or no matching row all end in the catch. The catch blanks every field,
    ''' including the code and password already read, so callers can test for an empty LisansKodu.
    ''' </summary>
    Public Function LisansGetir() As LisansBilgisi
        Dim Lisans As New LisansBilgisi
        Dim rk As RegistryKey = Registry.LocalMachine
        Try
            rk = rk.OpenSubKey("SOFTWARE\\E-YAZ\\T-SET")
            Lisans.LisansKodu = CStr(rk.GetValue("Lisans_Kodu"))
            Lisans.LisansSifresi = CStr(rk.GetValue("Lisans_Sifre"))

            Dim SQL As String = String.Empty
            SQL &= "SELECT bayi_satis_master.a_id, " & _
                   " bayi_satis_master.a_tarih, " & _
                   " bayi_bayiler.a_adi AS bayiadi, " & _
                   " bayi_musteri.a_adi AS musteriadi, " & _
                   " bayi_satismasterdurum.a_adi AS durumadi,bayi_satis.a_lkod,bayi_satis.a_lpass,a_kulsay,bayi_bayiler.a_adres1,bayi_bayiler.a_adres2,bayi_bayiler.a_adres3,bayi_urunler.a_adi AS urunAdi " & vbCrLf
            SQL &= "FROM " & vbCrLf
            SQL &= "bayi_satis_master " & " INNER JOIN bayi_musteri ON bayi_satis_master.a_mid = bayi_musteri.a_id  " & vbCrLf
            SQL &= "INNER JOIN bayi_satis ON bayi_satis.a_masid = bayi_satis_master.a_id " & vbCrLf
            SQL &= "INNER JOIN bayi_bayiler ON bayi_satis_master.a_bid = bayi_bayiler.a_id " & vbCrLf
            SQL &= "INNER JOIN bayi_satismasterdurum ON bayi_satis_master.a_sipdurum = bayi_satismasterdurum.a_id " & vbCrLf
            SQL &= "INNER JOIN bayi_urunler ON bayi_satis.a_uid = bayi_urunler.a_id" & vbCrLf
            SQL &= "WHERE (bayi_satis_master.a_sipdurum =2) AND a_lkod = @lkod AND a_lpass = @lpass "
            Dim cnWebServisi As New SqlClient.SqlConnection(WBSQL)
            Dim daListe As New SqlClient.SqlDataAdapter(SQL, cnWebServisi)
            ' A missing registry value is sent as an empty string rather than Nothing, so the
            ' parameter is still sent with the query.
            daListe.SelectCommand.Parameters.AddWithValue("@lkod", If(Lisans.LisansKodu, String.Empty))
            daListe.SelectCommand.Parameters.AddWithValue("@lpass", If(Lisans.LisansSifresi, String.Empty))
            Dim dsListe As New DataTable
            ' Fill opens and closes cnWebServisi itself, so the connection is never opened
            ' explicitly here.
            daListe.Fill(dsListe)

            ' Only the first row is used, even if the code and password match several sales; with
            ' no rows, Rows(0) throws and control passes to the catch.
            Lisans.FirmaAdi = CStr(dsListe.Rows(0)("musteriadi"))
            Lisans.LisansTarihi = TTAR.UK2TR(CStr(dsListe.Rows(0)("a_tarih")))
            Lisans.LisansID = CStr(dsListe.Rows(0)("a_id"))
            Lisans.BayiAdi = CStr(dsListe.Rows(0)("bayiadi"))


            ' The three address columns are joined with single spaces. A NULL column becomes an
            ' empty string, which can leave double spaces.
            Lisans.BayiAdresi = String.Join(" ", New Object() {dsListe.Rows(0)("a_adres1"), dsListe.Rows(0)("a_adres2"), dsListe.Rows(0)("a_adres3")})
            Lisans.TerminalSayisi = CInt(dsListe.Rows(0)("a_kulsay"))
            Lisans.TerminalAdi = Environment.MachineName
            Lisans.LisansPaketBilgisi = CStr(dsListe.Rows(0)("urunAdi"))


        Catch ex As Exception
            Lisans.BayiAdi = String.Empty
            Lisans.BayiAdresi = String.Empty
            Lisans.FirmaAdi = String.Empty
            Lisans.LisansID = String.Empty
            Lisans.LisansKodu = String.Empty
            Lisans.LisansPaketBilgisi = String.Empty
            Lisans.LisansSifresi = String.Empty
            Lisans.LisansTarihi = String.Empty
            Lisans.TerminalAdi = String.Empty
            Lisans.TerminalSayisi = 0
        End Try

        Return Lisans
    End Function

#Region "MAKE INPUTS TAB MOVING ON"

    ''' <summary>
    ''' Adds the list to Tab_Listeleri and gives each control a KeyPress handler that passes the
    ''' position of the following item. The last item passes its own index. With three items, the
    ''' handlers pass 1, 2 and 2.
    ''' </summary>
    Public Sub TabIndexAyarla(lst As List(Of TabIndexItem))
        Tab_Listeleri.Add(lst)
        For i As Integer = 0 To lst.Count - 1

            ' index is declared inside the loop, so each lambda captures its own value rather than
            ' the final one.
            Dim index As Integer = CInt(IIf(i + 1 < lst.Count, i + 1, i))
            AddHandler lst(i).kontrol.KeyPress, _
              Sub(sender As Object, e As KeyPressEventArgs) _
                  TabKarakterininBirKontrolTarafindanAlinmasiniEngelle(e.KeyChar, index)
        Next
    End Sub


#End Region

#Region "GET OR SET PROGRAM PARAMETRELERİ"

    ''' <summary>
    ''' Returns a_deger from the first row matching the user and parameter ID, or an empty string
    ''' when none matches. The default user -1 matches rows that SetProgramParametre inserts.
    ''' </summary>
    Function GetProgramParametre(paramID As Integer, Optional userID As Integer = -1) As String

        Dim Sec As String = String.Empty
        Sec &= " SELECT a_deger " & vbCrLf
        Sec &= " FROM tbl_parametre " & vbCrLf
        Sec &= " WHERE a_userid = " & userID.ToString & "  AND a_prmid = '" & paramID.ToString & "'"
        Dim Tablo1 As DataTable = SQL_TABLO_2005(Sec)
        If Tablo1.Rows.Count > 0 Then
            Return CStr(Tablo1.Rows(0)("a_deger"))
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Writes a setting and returns True when a row was updated or inserted.
    ''' </summary>
    Function SetProgramParametre(paramID As Integer, ParamDeger As String, Optional ParamAdi As String = "") As Boolean

        ' Parameter 121 also replaces the single row in tbl_raserver with the new report path.
        If paramID = 121 Then
            RaporYoluRaServerKaydet(ParamDeger)
        End If

        Dim Guncelle As String = String.Empty
        ' The UPDATE filters only on a_prmid, so it changes the value for every user that has this
        ' parameter.
        Guncelle &= " UPDATE tbl_parametre"
        Guncelle &= " SET a_deger = N'" & Replace(ParamDeger, "'", "''") & "' "
        Guncelle &= " WHERE a_prmid = " & paramID.ToString
        ' Running in the same batch, @@ROWCOUNT returns the number of updated rows, so one round
        ' trip both updates and tells whether an insert is needed.
        Guncelle &= " SELECT @@ROWCOUNT AS adet"

        Dim Tablo1 As DataTable = SQL_TABLO_2005(Guncelle)
        If Tablo1.Rows.Count > 0 AndAlso CInt(Tablo1.Rows(0)("adet")) > 0 Then
            Return True
        Else
            ' Reached when no row exists yet, or when the batch returned nothing. The new row
            ' always gets user -1 and stores ParamAdi as its name.
            Dim Ekle As String = " INSERT INTO tbl_parametre "
            Ekle &= "(a_userid,a_prmid,a_prmadi,a_deger) VALUES "
            Ekle &= "(-1,'" & paramID.ToString & "','" & Replace(ParamAdi.ToString, "'", "''") & "','" & Replace(ParamDeger.ToString, "'", "''") & "') "
            If SQL_KOS_ID(Ekle, True, "") > 0 Then
                Return True
            End If
            Return False
        End If


    End Function

    ''' <summary>
    ''' Empties tbl_raserver and inserts one row whose only meaningful column is a_rapyol; every
    ''' other column is set to '.'. The result reflects only the INSERT, since the DELETE outcome is
    ''' not checked.
    ''' </summary>
    Public Function RaporYoluRaServerKaydet(raporYolu As String) As Boolean
        Dim Kos As String = String.Empty
        Kos = "DELETE FROM tbl_raserver"
        SQL_KOS(Kos)
        Kos = "INSERT INTO tbl_raserver"
        Kos &= "(a_ip, a_user, a_pas, a_dataname, a_rapyol, a_fadres, a_fport, a_fuser, a_fpass)"
        Kos &= " VALUES ('.','.','.','.','" & Replace(raporYolu, "'", "''") & "','.','.','.','.')"
        If SQL_KOS_ID(Kos, True, "") > 0 Then
            Return True
        End If
        Return False
    End Function

#End Region

    Partial Public Class ETICARET

        ''' <summary>
        ''' Holds tbl_urun.a_id. STOK_GUNCELLE uses it in its WHERE clause, so it must be set by
        ''' STOK_GETIR or STOK_EKLE before an update.
        ''' </summary>
        Public ESTOK01ID As Integer = 0
        Public ESTOK02KOD As String = ""
        Public ESTOK03AD As String = ""
        Public ESTOK04RESIM As String = ""
        Public ESTOK05BIRIM As String = ""
        Public ESTOK06SKDVOR As Double = 0
        Public ESTOK07FIY1 As Double = 0
        Public ESTOK08FIY2 As Double = 0
        Public ESTOK09FIY3 As Double = 0
        Public ESTOK10FIY4 As Double = 0
        Public ESTOK11FIY5 As Double = 0
        Public ESTOK12FIY6 As Double = 0
        Public ESTOK13FIYP As Double = 0
        Public ESTOK14EN As Double = 0
        Public ESTOK15BOY As Double = 0
        Public ESTOK16YUK As Double = 0
        Public ESTOK17DESI As Double = 0
        Public ESTOK18MIK As Double = 0
        Public ESTOK19GRP1 As String = ""
        Public ESTOK20GRP2 As String = ""
        Public ESTOK21GRP3 As String = ""
        Public ESTOK22GRP4 As String = ""
        Public ESTOK23MRK As String = ""
        Public ESTOK24MOD As String = ""
        Public ESTOK25YAZ As String = ""
        Public ESTOK26YAYEV As String = ""
        Public ESTOK27ALAN1 As String = ""
        Public ESTOK28ALAN2 As String = ""
        Public ESTOK29ALAN3 As String = ""
        Public ESTOK30ALAN4 As String = ""
        Public ESTOK31ALAN5 As String = ""
        Public ESTOK32ALAN6 As String = ""
        Public ESTOK33YAYIN As String = ""

        ''' <summary>
        ''' Inserts a new tbl_urun row linked to local stock TSETSTOKID and returns True on success.
        ''' The lookup checks run first so group, brand, author and publisher names exist before the
        ''' product refers to them.
        ''' </summary>
        Public Function STOK_EKLE(ByVal TSETSTOKID As Integer) As Boolean
            Dim Kos As String = ""
            Dim Tablo1 As New DataTable
            Dim ESTOK00ID As Integer = 0

            STOK_EKLE = False
            Call EGRUP_KONTROL()
            Call EMARKA_MODEL_KONTROL()
            Call EYAZAR_KONTROL()
            Call EYAYIN_KONTROL()

            Kos = ""
            Kos = "SELECT Max(a_id) AS EB"
            Kos += " FROM tbl_urun"
            Tablo1 = SQL_TABLO_2005(E_SQL, Kos, "a", False, False, False, False)
            ' The new ID is the current maximum plus one; if the highest a_id is 41, the row gets
            ' 42.
            ESTOK00ID = NULN(Tablo1, 0, "EB") + 1

            Kos = ""
            Kos = "INSERT INTO tbl_urun"
            Kos += " ("
            Kos += " a_id, a_icid, a_tsetid, a_vresim, a_kod, a_adi, a_not1, a_not2, "
            Kos += " a_web, a_birim, a_sakdvor, a_bayiiskor, a_iskor, a_fiyat1, a_fiyat2, "
            Kos += " a_fiyat3, a_fiyat4, a_fiyat5, a_fiyat6, a_en, a_boy, a_yukseklik, a_desi,"
            Kos += " a_pfiyat, a_stokmik, a_grup1, a_grup2, a_grup3, "
            Kos += " a_grup4, a_marka, a_model, a_yazar, a_yayinevi, a_stokkontrol, a_hizli, a_kargo, a_yayin,"
            ' The VALUES list below must follow this column order exactly. a_pfiyat comes after
            ' a_desi, and ESTOK27ALAN1 to ESTOK32ALAN6 fill a_yeni, a_ucuz and a_alan1 to a_alan4
            ' in that order.
            Kos += " a_yeni, a_ucuz, a_alan1, a_alan2, a_alan3, a_alan4"
            Kos += " )"
            Kos += " VALUES ("
            Kos += " " & ESTOK00ID & ","
            Kos += " 0,"
            Kos += " " & TSETSTOKID & ","
            Kos += " N'" & Replace(ESTOK04RESIM, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK02KOD, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK03AD, "'", "''") & "',"
            ' a_not1, a_not2 and a_web are always inserted empty.
            Kos += " '',"
            Kos += " '',"
            Kos += " '',"
            Kos += " N'" & Replace(ESTOK05BIRIM, "'", "''") & "',"
            Kos += " " & ESTOK06SKDVOR & ","
            Kos += " 0,"
            Kos += " 0,"
            Kos += " " & ESTOK07FIY1 & ","
            Kos += " " & ESTOK08FIY2 & ","
            Kos += " " & ESTOK09FIY3 & ","
            Kos += " " & ESTOK10FIY4 & ","
            Kos += " " & ESTOK11FIY5 & ","
            Kos += " " & ESTOK12FIY6 & ","
            Kos += " " & ESTOK14EN & ","
            Kos += " " & ESTOK15BOY & ","
            Kos += " " & ESTOK16YUK & ","
            Kos += " " & ESTOK17DESI & ","
            Kos += " " & ESTOK13FIYP & ","
            Kos += " " & ESTOK18MIK & ","
            Kos += " N'" & Replace(ESTOK19GRP1, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK20GRP2, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK21GRP3, "'", "''") & "', "
            Kos += " N'" & Replace(ESTOK22GRP4, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK23MRK, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK24MOD, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK25YAZ, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK26YAYEV, "'", "''") & "',"
            ' a_stokkontrol is always 'EVET'; a_hizli and a_kargo are always 0.
            Kos += " 'EVET',"
            Kos += " 0,"
            Kos += " 0,"
            Kos += " N'" & Replace(ESTOK33YAYIN, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK27ALAN1, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK28ALAN2, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK29ALAN3, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK30ALAN4, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK31ALAN5, "'", "''") & "',"
            Kos += " N'" & Replace(ESTOK32ALAN6, "'", "''") & "'"
            Kos += " )"
            ' ESTOK01ID changes only when the insert succeeds, so a failed insert leaves the
            ' previous ID in place.
            If SQL_KOS_2005(E_SQL, Kos, False) = True Then
                STOK_EKLE = True
                ESTOK01ID = ESTOK00ID
            End If

        End Function

        ''' <summary>
        ''' Overwrites every column of the row whose a_id is ESTOK01ID with the current field
        ''' values, after the same lookup checks as STOK_EKLE. TSETSTOKID only rewrites a_tsetid; it
        ''' does not choose the row.
        ''' </summary>
        Public Function STOK_GUNCELLE(ByVal TSETSTOKID As Integer) As Boolean
            Dim Kos As String = ""
            Dim Tablo1 As New DataTable
            Dim ESTOK00ID As Integer = 0

            STOK_GUNCELLE = False
            Call EGRUP_KONTROL()
            Call EMARKA_MODEL_KONTROL()
            Call EYAZAR_KONTROL()
            Call EYAYIN_KONTROL()

            Kos = ""
            Kos = "Update tbl_urun"
            Kos += " SET "
            Kos += " a_icid      = 0,"
            Kos += " a_tsetid    = " & TSETSTOKID & ","
            Kos += " a_vresim    = N'" & Replace(ESTOK04RESIM, "'", "''") & "',"
            Kos += " a_kod       = N'" & Replace(ESTOK02KOD, "'", "''") & "',"
            Kos += " a_adi       = N'" & Replace(ESTOK03AD, "'", "''") & "',"
            ' The notes and web columns are reset to empty on every update, so any values stored
            ' there are lost.
            Kos += " a_not1      = N'',"
            Kos += " a_not2      = N'', "
            Kos += " a_web       = N'',"
            Kos += " a_birim     = N'" & Replace(ESTOK05BIRIM, "'", "''") & "',"
            Kos += " a_sakdvor   = " & ESTOK06SKDVOR & ","
            Kos += " a_bayiiskor = 0,"
            Kos += " a_iskor     = 0,"
            Kos += " a_fiyat1    = " & ESTOK07FIY1 & ","
            Kos += " a_fiyat2    = " & ESTOK08FIY2 & ","
            Kos += " a_fiyat3    = " & ESTOK09FIY3 & ","
            Kos += " a_fiyat4    = " & ESTOK10FIY4 & ","
            Kos += " a_fiyat5    = " & ESTOK11FIY5 & ","
            Kos += " a_fiyat6    = " & ESTOK12FIY6 & ","
            Kos += " a_en        = " & ESTOK14EN & ","
            Kos += " a_boy       = " & ESTOK15BOY & ","
            Kos += " a_yukseklik = " & ESTOK16YUK & ","
            Kos += " a_desi      = " & ESTOK17DESI & ","
            Kos += " a_pfiyat    = " & ESTOK13FIYP & ","
            Kos += " a_stokmik   = " & ESTOK18MIK & ","
            Kos += " a_grup1     = N'" & Replace(ESTOK19GRP1, "'", "''") & "', "
            Kos += " a_grup2     = N'" & Replace(ESTOK20GRP2, "'", "''") & "',"
            Kos += " a_grup3     = N'" & Replace(ESTOK21GRP3, "'", "''") & "',"
            Kos += " a_grup4     = N'" & Replace(ESTOK22GRP4, "'", "''") & "',"
            Kos += " a_marka     = N'" & Replace(ESTOK23MRK, "'", "''") & "',"
            Kos += " a_model     = N'" & Replace(ESTOK24MOD, "'", "''") & "',"
            Kos += " a_yazar     = N'" & Replace(ESTOK25YAZ, "'", "''") & "', "
            Kos += " a_yayinevi  = N'" & Replace(ESTOK26YAYEV, "'", "''") & "',"
            Kos += " a_stokkontrol = N'EVET',"
            Kos += " a_hizli = 0,"
            Kos += " a_kargo = 0,"
            Kos += " a_yayin = N'" & Replace(ESTOK33YAYIN, "'", "''") & "', "
            ' The ALAN fields map to the same columns as in STOK_EKLE: ALAN1 to a_yeni, ALAN2 to
            ' a_ucuz, and ALAN3 to ALAN6 to a_alan1 to a_alan4.
            Kos += " a_yeni = N'" & Replace(ESTOK27ALAN1, "'", "''") & "', "
            Kos += " a_ucuz = N'" & Replace(ESTOK28ALAN2, "'", "''") & "', "
            Kos += " a_alan1 = N'" & Replace(ESTOK29ALAN3, "'", "''") & "', "
            Kos += " a_alan2 = N'" & Replace(ESTOK30ALAN4, "'", "''") & "', "
            Kos += " a_alan3 = N'" & Replace(ESTOK31ALAN5, "'", "''") & "', "
            Kos += " a_alan4 = N'" & Replace(ESTOK32ALAN6, "'", "''") & "' "
            Kos += " WHERE(a_id = " & ESTOK01ID & ")"
            If SQL_KOS_2005(E_SQL, Kos, False) = True Then STOK_GUNCELLE = True

        End Function

        ''' <summary>
        ''' Loads the product linked to local stock TSETSTOKID into the ID, code, name, publish
        ''' flag, image and extra fields. Prices, sizes, groups and the other fields are not read,
        ''' so a following STOK_GUNCELLE writes whatever those fields currently hold. When no row
        ''' matches, every field keeps its previous value.
        ''' </summary>
        Public Sub STOK_GETIR(ByVal TSETSTOKID As Integer)
            Dim sec_s As String = ""
            Dim Tablo_ As New DataTable

            sec_s = ""
            sec_s = "SELECT a_id, a_kod, a_adi, a_yayin, a_vresim, a_yeni, a_ucuz, a_alan1, a_alan2, a_alan3, a_alan4"
            sec_s += " FROM tbl_urun"
            sec_s += " WHERE a_tsetid = " & TSETSTOKID & ""
            Tablo_ = SQL_TABLO_2005(E_SQL, sec_s, "a", False, False, False, False)
            ' When several rows share the same a_tsetid, only the first one returned is loaded.
            If Tablo_.Rows.Count > 0 Then
                ESTOK01ID = CInt(NULA(Tablo_, 0, "a_id"))
                ESTOK02KOD = NULA(Tablo_, 0, "a_kod")
                ESTOK03AD = NULA(Tablo_, 0, "a_adi")
                ESTOK33YAYIN = NULA(Tablo_, 0, "a_yayin")
                ESTOK04RESIM = NULA(Tablo_, 0, "a_vresim")
                ESTOK27ALAN1 = NULA(Tablo_, 0, "a_yeni")
                ESTOK28ALAN2 = NULA(Tablo_, 0, "a_ucuz")
                ESTOK29ALAN3 = NULA(Tablo_, 0, "a_alan1")
                ESTOK30ALAN4 = NULA(Tablo_, 0, "a_alan2")
                ESTOK31ALAN5 = NULA(Tablo_, 0, "a_alan3")
                ESTOK32ALAN6 = NULA(Tablo_, 0, "a_alan4")
            End If

        End Sub

        ''' <summary>
        ''' Ensures the group path ESTOK19GRP1 to ESTOK22GRP4 exists, level by level. Each level is
        ''' looked up by name under its parent IDs and created if missing. Processing stops at the
        ''' first empty level, so GRP1 "Books" with an empty GRP2 only ensures level 1, and deeper
        ''' names are ignored.
        ''' </summary>
        Public Sub EGRUP_KONTROL()
            Dim Grup1 As Integer = 0
            Dim Grup2 As Integer = 0
            Dim Grup3 As Integer = 0
            Dim Grup4 As Integer = 0

            Dim Kos As String = ""
            Dim Tablo1 As New DataTable
            If ESTOK19GRP1 = "" Then Exit Sub

            '1.seviye
            Kos = ""
            Kos = "Select a_id, a_adi"
            Kos += " FROM tbl_grup1"
            Kos += " WHERE (a_adi = N'" & Replace(ESTOK19GRP1, "'", "''") & "')"
            Tablo1 = SQL_TABLO_2005(E_SQL, Kos, "A", False, False, False, False)
            If Tablo1.Rows.Count > 0 Then
                ' The found or new ID becomes the parent key for the level-2 lookup.
                Grup1 = NULN(Tablo1, 0, "a_id")
            Else
                Kos = ""
                Kos = "SELECT Max(a_id) AS EB"
                Kos += " FROM tbl_grup1"
                Tablo1 = SQL_TABLO_2005(E_SQL, Kos, "A", False, False, False, False)
                ' A new level-1 group gets the table's maximum ID plus one, and its sort order
                ' a_sira is set to the same number.
                Grup1 = NULN(Tablo1, 0, "EB") + 1

                Kos = ""
                Kos = "INSERT INTO tbl_grup1 ( a_id, a_adi, a_sira )"
                Kos += " SELECT " & Grup1 & " AS a_id, N'" & Replace(ESTOK19GRP1, "'", "''") & "' AS a_adi, " & Grup1 & " AS a_sira"
                SQL_KOS_2005(E_SQL, Kos, False)
            End If
            If ESTOK20GRP2 = "" Then Exit Sub

            '2.seviye
            Kos = ""
            Kos = "SELECT a_g1, a_id, a_adi"
            Kos += " FROM tbl_grup2"
            ' Level-2 names are unique only within their level-1 parent, so the same name can
            ' exist under different parents.
            Kos += " WHERE (a_g1 = " & Grup1 & ") AND (a_adi = N'" & Replace(ESTOK20GRP2, "'", "''") & "')"
            Tablo1 = SQL_TABLO_2005(E_SQL, Kos, "A", False, False, False, False)
            If Tablo1.Rows.Count > 0 Then
                Grup2 = NULN(Tablo1, 0, "a_id")
            Else
                Kos = ""
                Kos = "SELECT Max(a_id) AS EB"
                Kos += " FROM tbl_grup2"
                ' IDs are numbered per parent: if group 3 already has level-2 IDs 1 and 2, the new
                ' one gets 3, even if other parents use higher IDs.
                Kos += " WHERE a_g1 = " & Grup1 & ""
                Tablo1 = SQL_TABLO_2005(E_SQL, Kos, "A", False, False, False, False)
                Grup2 = NULN(Tablo1, 0, "EB") + 1

                Kos = ""
                Kos = "INSERT INTO tbl_grup2 ( a_g1, a_id, a_adi, a_sira )"
                Kos += " SELECT " & Grup1 & " AS a_g1, " & Grup2 & " AS a_id, N'" & Replace(ESTOK20GRP2, "'", "''") & "' AS a_adi, " & Grup2 & " AS a_sira"
                SQL_KOS_2005(E_SQL, Kos, False)
            End If
            If ESTOK21GRP3 = "" Then Exit Sub

            '3.seviye
            Kos = ""
            Kos = "SELECT a_g1, a_g2, a_id, a_adi"
            Kos += " FROM tbl_grup3"
            Kos += " WHERE (a_g1 = " & Grup1 & ") AND (a_g2 = " & Grup2 & ") AND (a_adi = N'" & Replace(ESTOK21GRP3, "'", "''") & "')"
            Tablo1 = SQL_TABLO_2005(E_SQL, Kos, "A", False, False, False, False)
            If Tablo1.Rows.Count > 0 Then
                Grup3 = NULN(Tablo1, 0, "a_id")
            Else
                Kos = ""
                Kos = "SELECT Max(a_id) AS EB"
                Kos += " FROM tbl_grup3"
                ' Level-3 IDs restart for each (a_g1, a_g2) pair, following the same max-plus-one
                ' rule.
                Kos += " WHERE (a_g1 = " & Grup1 & ") AND (a_g2 = " & Grup2 & ")"
                Tablo1 = SQL_TABLO_2005(E_SQL, Kos, "A", False, False, False, False)
                Grup3 = NULN(Tablo1, 0, "EB") + 1
                Kos = ""
                Kos = "INSERT INTO tbl_grup3 ( a_g1, a_g2, a_id, a_adi, a_sira)"
                Kos += " SELECT " & Grup1 & " AS a_g1, " & Grup2 & " AS a_g2, " & Grup3 & " AS a_id, N'" & Replace(ESTOK21GRP3, "'", "''") & "' AS a_adi, " & Grup3 & " AS a_sira"
                SQL_KOS_2005(E_SQL, Kos, False)
            End If
            If ESTOK22GRP4 = "" Then Exit Sub

            '4.seviye
            Kos = ""
            Kos = "SELECT a_g1, a_g2, a_g3, a_id, a_adi"
            Kos += " FROM tbl_grup4"
            Kos += " WHERE (a_g1 = " & Grup1 & ") AND (a_g2 = " & Grup2 & ") AND (a_g3 = " & Grup3 & ") AND (a_adi = N'" & Replace(ESTOK22GRP4, "'", "''") & "')"
            Tablo1 = SQL_TABLO_2005(E_SQL, Kos, "A", False, False, False, False)
            If Tablo1.Rows.Count > 0 Then
                Grup4 = NULN(Tablo1, 0, "a_id")
            Else
                Kos = ""
                Kos = "SELECT Max(a_id) AS EB"
                Kos += " FROM tbl_grup4"
                ' Level-4 IDs are numbered within each (a_g1, a_g2, a_g3) triple. The computed IDs
                ' are not stored anywhere; the product row keeps only the group names.
                Kos += " WHERE (a_g1 = " & Grup1 & ") AND (a_g2 = " & Grup2 & ") AND (a_g3 = " & Grup3 & ")"
                Tablo1 = SQL_TABLO_2005(E_SQL, Kos, "A", False, False, False, False)
                Grup4 = NULN(Tablo1, 0, "EB") + 1
                Kos = ""
                Kos = "INSERT INTO tbl_grup4 ( a_g1, a_g2, a_g3, a_id, a_adi, a_sira)"
                Kos += " SELECT " & Grup1 & " AS a_g1, " & Grup2 & " AS a_g2, " & Grup3 & " AS a_g3, " & Grup4 & " AS a_id, N'" & Replace(ESTOK22GRP4, "'", "''") & "' AS a_adi, " & Grup4 & " AS a_sira"
                SQL_KOS_2005(E_SQL, Kos, False)

            End If

        End Sub

    End Class

End Module
