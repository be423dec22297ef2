' Keeps child stock records in step with their parent stock card, fills and checks a user's branch
' lists, finds the program folder, and packs or unpacks stock lines as fixed-width strings for a
' square barcode. Tali_Stok_Guncelle reads one parent row and every row that points to it with
' reference type T. It then rewrites each child with a derived code and name plus most of the
' parent's fields. CbM_Sube_Doldur and Sube_Yetki_Kontrol share the sube_kul user-to-branch table,
' and both treat branch id 0 as the "Hiçbiri" (none) choice. KareBarkodOlustur writes 42-character
' records, ten per array element, and KareBarkodOkuma reads one such element back into rows, so
' the two must agree on that layout.
Imports eyaz
Imports eyaz.eyazdll4

Partial Module genel
    ''' <summary>
    ''' Doubles every single quote so the text can sit between N'...' in the built SQL; for example
    ''' O'Neil becomes O''Neil. The result is meant only for use inside such a quoted literal.
    ''' </summary>
    Private Function SQL_Metin(ByVal Deger As String) As String
        Return Replace(Deger, "'", "''")
    End Function
    ''' <summary>
    ''' Copies the parent stock row with id AS_Id onto each child row (a_reftip = 'T', a_refstokid =
    ''' AS_Id), one UPDATE per child. The child's own a_id, a_renkid, a_beden and a_kavala are not
    ''' overwritten and only feed the derived code and name. With no child rows nothing is written.
    ''' </summary>
    Public Sub Tali_Stok_Guncelle(ByVal AS_Id As Int64)
        Dim SQL As String = ""
        Dim D_ANA As New DataTable
        Dim D_TALI As New DataTable
        Dim sy As Int64 = 0
        Dim TKOD As String = ""
        Dim TAD As String = ""
        Dim TAAD As String = ""
        Dim TKAR As String = ""
        Dim RENKKAR As String = ""
        Dim BEDENKAR As String = ""
        Dim KAVALAKAR As String = ""

        ' Parameter 075 is the separator placed between code and name parts; when it is empty a
        ' slash is used.
        TKAR = PARAMETRE(-1, "075")
        If TKAR = "" Then TKAR = "/"
        RENKKAR = PARAMETRE(-1, "076")
        BEDENKAR = PARAMETRE(-1, "080")
        KAVALAKAR = PARAMETRE(-1, "081")
        ' Parameter 081 decides whether the child name carries the colour code (value KOD, also
        ' the default when empty) or the colour name.
        If KAVALAKAR = "" Then KAVALAKAR = "KOD"

        '+++++ SELECT from database-source
        SQL = "SELECT   a_id, a_kod, a_adi, a_aadi, a_birim, a_tur, a_ekod, a_eadi, a_okod, a_barkod, a_1birim, a_1brmcar, a_2birim, a_2brmcar, a_alkdvor, a_sakdvor, a_aisk, a_sisk, "
        SQL &= " a_acik, a_giren, a_cikan, a_kalan, a_afiyat, a_sfiyat, a_flkul, a_afliste, a_sfliste, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_grup1, a_grup2,"
        SQL &= " a_grup3, a_aon, a_son, a_afkurid, a_sfkurid, a_fcarp, a_yazar, a_yayinevi, a_malim, a_muretim_giris, a_malim_iade, a_mdiger_giris, a_malim_indirim, a_msatis,"
        SQL &= " a_msarf, a_mfire, a_msatis_iade, a_msatis_indirim, a_mdiger_cikis, a_otvid, a_kresim, a_bresim, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6,"
        SQL &= " a_ofkurid1, a_ofkurid2, a_ofkurid3, a_ofkurid4, a_ofkurid5, a_ofkurid6, a_puan, a_tplu, a_ykasa, a_bartip, a_marka, a_model, a_raf, a_grup4, a_grup5, a_grup6,"
        SQL &= " a_intpfiyat, a_intvfiyat, a_akpas, a_pesfkurid, a_vadfkurid, a_mailkgilkc, a_mailkgilkctar, a_masongilkc, a_masongilkctar, a_mayuragort, a_mayuragorttar, a_1brmbar,"
        SQL &= " a_1brmfiy, a_1brmkurid, a_2brmbar, a_2brmfiy, a_2brmkurid, a_oivy, a_mauretim, a_mauretimtar, a_xen, a_xboy, a_xyuk, a_xagir, a_xrenk, a_xursur, a_resim,"
        SQL &= " a_selo, a_kdvdh, a_opsgun, a_boyid, a_kulrenk, a_kulbeden, a_kulkavala, a_renkid, a_renk, a_bedenid, a_beden, a_kavalaid, a_kavala, a_refstokid, a_reftip, a_renkadi"
        SQL &= " FROM " & KUL.tfrm & "stok"
        SQL &= " WHERE(a_id = " & AS_Id & ")"
        D_ANA = SQL_TABLO(SQL, "T", False, False, False)

        SQL = ""
        '+++++ SELECT from database-source
        SQL = "SELECT   a_id, a_kod, a_adi, a_aadi, a_birim, a_tur, a_ekod, a_eadi, a_okod, a_barkod, a_1birim, a_1brmcar, a_2birim, a_2brmcar, a_alkdvor, a_sakdvor, a_aisk, a_sisk, "
        SQL &= " a_acik, a_giren, a_cikan, a_kalan, a_afiyat, a_sfiyat, a_flkul, a_afliste, a_sfliste, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_grup1, a_grup2,"
        SQL &= " a_grup3, a_aon, a_son, a_afkurid, a_sfkurid, a_fcarp, a_yazar, a_yayinevi, a_malim, a_muretim_giris, a_malim_iade, a_mdiger_giris, a_malim_indirim, a_msatis,"
        SQL &= " a_msarf, a_mfire, a_msatis_iade, a_msatis_indirim, a_mdiger_cikis, a_otvid, a_kresim, a_bresim, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6,"
        SQL &= " a_ofkurid1, a_ofkurid2, a_ofkurid3, a_ofkurid4, a_ofkurid5, a_ofkurid6, a_puan, a_tplu, a_ykasa, a_bartip, a_marka, a_model, a_raf, a_grup4, a_grup5, a_grup6,"
        SQL &= " a_intpfiyat, a_intvfiyat, a_akpas, a_pesfkurid, a_vadfkurid, a_mailkgilkc, a_mailkgilkctar, a_masongilkc, a_masongilkctar, a_mayuragort, a_mayuragorttar, a_1brmbar,"
        SQL &= " a_1brmfiy, a_1brmkurid, a_2brmbar, a_2brmfiy, a_2brmkurid, a_oivy, a_mauretim, a_mauretimtar, a_xen, a_xboy, a_xyuk, a_xagir, a_xrenk, a_xursur, a_resim,"
        SQL &= " a_selo, a_kdvdh, a_opsgun, a_boyid, a_kulrenk, a_kulbeden, a_kulkavala, a_renkid, a_renk, a_bedenid, a_beden, a_kavalaid, a_kavala, a_refstokid, a_reftip, a_renkadi"
        SQL &= " FROM " & KUL.tfrm & "stok"
        SQL &= " WHERE (a_reftip = N'T') AND (a_refstokid = " & AS_Id & ")"
        D_TALI = SQL_TABLO(SQL, "T", False, False, False)

        For sy = 0 To D_TALI.Rows.Count - 1
            ' The code is rebuilt from the parent code on every pass. Then the colour code looked
            ' up in stokrenk by the child's a_renkid is appended, followed by size and kavala only
            ' when they are not empty. With separator /, parent TS01, colour code KR, size M and
            ' empty kavala, the result is TS01/KR/M.
            TKOD = NULA(D_ANA, 0, "a_kod")
            TKOD = TKOD & TKAR & VT_BILGI(KUL.tfrm & "stokrenk", "a_id", "a_kod", NULN(D_TALI, sy, "a_renkid"))
            If NULA(D_TALI, sy, "a_beden") <> "" Then TKOD = TKOD & TKAR & NULA(D_TALI, sy, "a_beden")
            If NULA(D_TALI, sy, "a_kavala") <> "" Then TKOD = TKOD & TKAR & NULA(D_TALI, sy, "a_kavala")

            TAD = NULA(D_ANA, 0, "a_adi")
            ' The name follows the same pattern, but the colour part is the stokrenk a_kod when
            ' parameter 081 is KOD and its a_adi otherwise. Parent name Shirt with colour name Red
            ' and size M gives Shirt/Red/M.
            If KAVALAKAR = "KOD" Then
                TAD = TAD & TKAR & VT_BILGI(KUL.tfrm & "stokrenk", "a_id", "a_kod", NULN(D_TALI, sy, "a_renkid"))
            Else
                TAD = TAD & TKAR & VT_BILGI(KUL.tfrm & "stokrenk", "a_id", "a_adi", NULN(D_TALI, sy, "a_renkid"))
            End If
            If NULA(D_TALI, sy, "a_beden") <> "" Then TAD = TAD & TKAR & NULA(D_TALI, sy, "a_beden")
            If NULA(D_TALI, sy, "a_kavala") <> "" Then TAD = TAD & TKAR & NULA(D_TALI, sy, "a_kavala")

            ' The child's alternate-name column gets the parent's plain name, without colour, size
            ' or kavala parts.
            TAAD = NULA(D_ANA, 0, "a_adi")
            SQL = ""
            SQL = "UPDATE " & KUL.tfrm & "stok SET "
            ' Text values go through SQL_Metin and sit inside N'...' literals. Numeric values from
            ' NULD and NULN are concatenated unquoted, so their string form must read as valid SQL
            ' numbers.
            SQL &= " a_kod   = N'" & SQL_Metin(TKOD) & "',"
            SQL &= " a_adi   = N'" & SQL_Metin(TAD) & "', "
            SQL &= " a_aadi  = N'" & SQL_Metin(TAAD) & "', "
            SQL &= " a_birim = N'" & SQL_Metin(NULA(D_ANA, 0, "a_birim")) & "',"
            SQL &= " a_oivy  = " & NULD(D_ANA, 0, "a_oivy") & ","
            SQL &= " a_tur = N'" & SQL_Metin(NULA(D_ANA, 0, "a_tur")) & "',"
            SQL &= " a_ekod = N'" & SQL_Metin(NULA(D_ANA, 0, "a_ekod")) & "',"
            SQL &= " a_eadi = N'" & SQL_Metin(NULA(D_ANA, 0, "a_eadi")) & "',"
            SQL &= " a_okod = N'" & SQL_Metin(NULA(D_ANA, 0, "a_okod")) & "',"
            SQL &= " a_1birim = N'" & SQL_Metin(NULA(D_ANA, 0, "a_1birim")) & "',"
            SQL &= " a_1brmcar = " & NULD(D_ANA, 0, "a_1brmcar") & ","
            SQL &= " a_2birim = N'" & SQL_Metin(NULA(D_ANA, 0, "a_2birim")) & "',"
            SQL &= " a_2brmcar = " & NULD(D_ANA, 0, "a_2brmcar") & ","
            SQL &= " a_alkdvor = " & NULD(D_ANA, 0, "a_alkdvor") & ","
            SQL &= " a_sakdvor = " & NULD(D_ANA, 0, "a_sakdvor") & ","
            ' The modifier fields record the current user code and the present date and time; the
            ' date text is passed through TTAR.TR2UK before it is stored.
            SQL &= " a_muser = N'" & SQL_Metin(KUL.KOD) & "',"
            SQL &= " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "',"
            SQL &= " a_mtime = N'" & Date.Now.ToShortTimeString & "',"
            SQL &= " a_acik = N'" & SQL_Metin(NULA(D_ANA, 0, "a_acik")) & "',"
            SQL &= " a_afiyat = " & NULD(D_ANA, 0, "a_afiyat") & ","
            SQL &= " a_sfiyat = " & NULD(D_ANA, 0, "a_sfiyat") & ","
            SQL &= " a_sisk = " & NULD(D_ANA, 0, "a_sisk") & ","
            SQL &= " a_aisk = " & NULD(D_ANA, 0, "a_aisk") & ","
            SQL &= " a_grup1 = N'" & SQL_Metin(NULA(D_ANA, 0, "a_grup1")) & "',"
            SQL &= " a_grup2 = N'" & SQL_Metin(NULA(D_ANA, 0, "a_grup2")) & "',"
            SQL &= " a_grup3 = N'" & SQL_Metin(NULA(D_ANA, 0, "a_grup3")) & "',"
            SQL &= " a_afkurid =  " & NULN(D_ANA, 0, "a_afkurid") & " ,"
            SQL &= " a_sfkurid =  " & NULN(D_ANA, 0, "a_sfkurid") & " ,"
            SQL &= " a_ofiyat1 = " & NULD(D_ANA, 0, "a_ofiyat1") & " ,"
            SQL &= " a_ofiyat2 = " & NULD(D_ANA, 0, "a_ofiyat2") & " ,"
            SQL &= " a_ofiyat3 = " & NULD(D_ANA, 0, "a_ofiyat3") & " ,"
            SQL &= " a_ofiyat4 = " & NULD(D_ANA, 0, "a_ofiyat4") & " ,"
            SQL &= " a_ofiyat5 = " & NULD(D_ANA, 0, "a_ofiyat5") & " ,"
            SQL &= " a_ofiyat6 = " & NULD(D_ANA, 0, "a_ofiyat6") & " ,"
            SQL &= " a_ofkurid1 = " & NULN(D_ANA, 0, "a_ofkurid1") & " ,"
            SQL &= " a_ofkurid2 = " & NULN(D_ANA, 0, "a_ofkurid2") & " ,"
            SQL &= " a_ofkurid3 = " & NULN(D_ANA, 0, "a_ofkurid3") & " ,"
            SQL &= " a_ofkurid4 = " & NULN(D_ANA, 0, "a_ofkurid4") & " ,"
            SQL &= " a_ofkurid5 = " & NULN(D_ANA, 0, "a_ofkurid5") & " ,"
            SQL &= " a_ofkurid6 = " & NULN(D_ANA, 0, "a_ofkurid6") & " ,"
            SQL &= " a_pesfkurid = " & NULN(D_ANA, 0, "a_pesfkurid") & " ,"
            SQL &= " a_vadfkurid = " & NULN(D_ANA, 0, "a_vadfkurid") & " ,"
            SQL &= " a_yazar    =  " & NULN(D_ANA, 0, "a_yazar") & " ,"
            SQL &= " a_yayinevi =  " & NULN(D_ANA, 0, "a_yayinevi") & " ,"

            SQL &= " a_malim          = N'" & SQL_Metin(NULA(D_ANA, 0, "a_malim")) & "',"
            SQL &= " a_muretim_giris  = N'" & SQL_Metin(NULA(D_ANA, 0, "a_muretim_giris")) & "',"
            SQL &= " a_malim_iade     = N'" & SQL_Metin(NULA(D_ANA, 0, "a_malim_iade")) & "',"
            SQL &= " a_mdiger_giris   = N'" & SQL_Metin(NULA(D_ANA, 0, "a_mdiger_giris")) & "',"
            ' This column is not copied from the parent; every child gets a single space here.
            SQL &= " a_malim_indirim  = N' ',"
            SQL &= " a_msatis         = N'" & SQL_Metin(NULA(D_ANA, 0, "a_msatis")) & "',"
            SQL &= " a_msarf          = N'" & SQL_Metin(NULA(D_ANA, 0, "a_msarf")) & "',"
            SQL &= " a_mfire          = N'" & SQL_Metin(NULA(D_ANA, 0, "a_mfire")) & "',"
            SQL &= " a_msatis_iade    = N'" & SQL_Metin(NULA(D_ANA, 0, "a_msatis_iade")) & "',"
            SQL &= " a_msatis_indirim = N'" & SQL_Metin(NULA(D_ANA, 0, "a_msatis_indirim")) & "',"
            SQL &= " a_mdiger_cikis   = N'" & SQL_Metin(NULA(D_ANA, 0, "a_mdiger_cikis")) & "',"
            SQL &= " a_otvid          =  " & NULN(D_ANA, 0, "a_otvid") & ", "
            SQL &= " a_kresim         = N'" & SQL_Metin(NULA(D_ANA, 0, "a_kresim")) & "',"
            SQL &= " a_bresim         = N'" & SQL_Metin(NULA(D_ANA, 0, "a_bresim")) & "',"
            SQL &= " a_tplu           = N'" & SQL_Metin(NULA(D_ANA, 0, "a_tplu")) & "',"
            SQL &= " a_ykasa          = N'" & SQL_Metin(NULA(D_ANA, 0, "a_ykasa")) & "',"
            SQL &= " a_bartip         = N'" & SQL_Metin(NULA(D_ANA, 0, "a_bartip")) & "',"
            SQL &= " a_marka          = N'" & SQL_Metin(NULA(D_ANA, 0, "a_marka")) & "',"
            SQL &= " a_model          = N'" & SQL_Metin(NULA(D_ANA, 0, "a_model")) & "',"
            SQL &= " a_raf            = N'" & SQL_Metin(NULA(D_ANA, 0, "a_raf")) & "',"
            SQL &= " a_grup4          = N'" & SQL_Metin(NULA(D_ANA, 0, "a_grup4")) & "',"
            SQL &= " a_grup5          = N'" & SQL_Metin(NULA(D_ANA, 0, "a_grup5")) & "',"
            SQL &= " a_grup6          = N'" & SQL_Metin(NULA(D_ANA, 0, "a_grup6")) & "',"
            SQL &= " a_1brmfiy        =  " & NULD(D_ANA, 0, "a_1brmfiy") & ","
            SQL &= " a_1brmkurid      =  " & NULD(D_ANA, 0, "a_1brmkurid") & ","
            SQL &= " a_2brmfiy        =  " & NULD(D_ANA, 0, "a_2brmfiy") & ","
            SQL &= " a_2brmkurid      =  " & NULD(D_ANA, 0, "a_2brmkurid") & ","
            SQL &= " a_puan = " & NULD(D_ANA, 0, "a_puan") & " ,"
            SQL &= " a_xen        =  " & NULD(D_ANA, 0, "a_xen") & ","
            SQL &= " a_xboy       =  " & NULD(D_ANA, 0, "a_xboy") & ","
            SQL &= " a_xyuk       =  " & NULD(D_ANA, 0, "a_xyuk") & ","
            SQL &= " a_xagir      =  " & NULD(D_ANA, 0, "a_xagir") & ","
            SQL &= " a_xrenk      =  " & NULD(D_ANA, 0, "a_xrenk") & ","
            SQL &= " a_xursur     =  " & NULD(D_ANA, 0, "a_xursur") & ","
            SQL &= " a_selo   =  " & NULD(D_ANA, 0, "a_selo") & ","
            SQL &= " a_kdvdh      = N'" & SQL_Metin(NULA(D_ANA, 0, "a_kdvdh")) & "',"
            SQL &= " a_kulrenk   = " & NULN(D_ANA, 0, "a_kulrenk") & " , "
            SQL &= " a_kulbeden  = " & NULN(D_ANA, 0, "a_kulbeden") & " , "
            SQL &= " a_kulkavala = " & NULN(D_ANA, 0, "a_kulkavala") & " , "
            SQL &= " a_opsgun    =  " & NULN(D_ANA, 0, "a_opsgun") & ", "
            SQL &= " a_boyid     =  " & NULN(D_ANA, 0, "a_boyid") & " "
            ' The WHERE uses the child's own id, so each pass rewrites only the row with that id
            ' and the parent row is left as it is.
            SQL &= " WHERE a_id = " & NULN(D_TALI, sy, "a_id") & ""
            '------- Stok UPDATE 
            If SQL_KOS(SQL, False) = True Then
            End If 'stok kayit
        Next sy
        Exit Sub
    End Sub
    ''' <summary>
    ''' Fills two branch lists from the same query. The CbMs control always gets an extra (0,
    ''' Hiçbiri) row, while the plain ComboBox gets it only when parameter 078 is not 1. With
    ''' girisDepo True, only branches linked to user UID in sube_kul are listed; with False, every
    ''' branch in sube is listed.
    ''' </summary>
    Public Sub CbM_Sube_Doldur(ByRef CbM_Sube As CbMs, ByVal UID As Int64, ByVal Sec As Boolean,
                               ByRef CB_IS_SUBE As ComboBox, Optional ByVal girisDepo As Boolean = True)
        Dim SQL As String = ""
        Dim DTs As New DataTable
        Dim DTd As New DataTable
        SQL = "SELECT SB.a_id, SB.a_adi"
        SQL &= " FROM "
        ' The join, its ON clause and the user filter are added only together. For girisDepo False
        ' all three IIf pieces are empty and the query becomes a plain SELECT from sube.
        SQL &= IIf(girisDepo = True, " " & KUL.tfrm & "sube_kul AS SBKUL INNER JOIN", "")
        SQL &= " " & KUL.tfrm & "sube AS SB" + IIf(girisDepo = True, " ON SBKUL.a_subeid = SB.a_id", "")
        SQL &= IIf(girisDepo = True, " WHERE(SBKUL.a_userid = " & UID & ")", "")
        DTs = SQL_TABLO_2005(B_SQL, SQL, "T", True, True, True, True)
        ' Rows.Add by position relies on a_id and a_adi being the first two columns, as in the
        ' SELECT. Id 0 stands for no branch, which Sube_Yetki_Kontrol accepts without a lookup.
        DTs.Rows.Add(0, "Hiçbiri")
        CbM_Sube.Ekle_Data(DTs, "a_id", "a_adi", Sec)

        ' A second DataTable is fetched rather than reusing DTs, so the ComboBox list holds its
        ' own rows apart from the CbMs list. The call differs only in the last SQL_TABLO_2005
        ' flag.
        DTd = SQL_TABLO_2005(B_SQL, SQL, "T", True, True, True, False)
        If Val(PARAMETRE(-1, "078")) <> 1 Then DTd.Rows.Add(0, "Hiçbiri")
        CB_IS_SUBE.DisplayMember = "a_adi"
        CB_IS_SUBE.ValueMember = "a_id"
        ' DisplayMember and ValueMember are set before DataSource, so the binding shows a_adi and
        ' uses a_id as SelectedValue.
        CB_IS_SUBE.DataSource = DTd
        Exit Sub
    End Sub
    ''' <summary>
    ''' Returns True for branch 0 without a query. Otherwise it returns True only when sube_kul has
    ''' a row linking user UID to SUBE_ID.
    ''' </summary>
    Public Function Sube_Yetki_Kontrol(ByVal UID As Int64, ByVal SUBE_ID As Int64) As Boolean
        Dim SQL As String = ""
        Dim DT As New DataTable
        If SUBE_ID = 0 Then
            Sube_Yetki_Kontrol = True : Exit Function
        End If
        SQL = "SELECT a_subeid, a_userid"
        SQL &= " FROM " & KUL.tfrm & "sube_kul"
        SQL &= " WHERE (a_userid = " & UID & ") AND (a_subeid = " & SUBE_ID & ")"
        DT = SQL_TABLO(SQL, "T", False, False, False)
        If DT.Rows.Count = 0 Then Sube_Yetki_Kontrol = False : Exit Function
        Sube_Yetki_Kontrol = True : Exit Function
    End Function
    ''' <summary>
    ''' Returns the folder of the running executable with its trailing backslash, by scanning back
    ''' from the last character to the first backslash; C:\App\prog.exe gives C:\App\. If the path
    ''' has no backslash, the loop ends with d = 0 and the result is empty.
    ''' </summary>
    Public Function X_EXE_Yolu() As String
        Dim YOL As String = ""
        Dim d As Integer = 0
        X_EXE_Yolu = ""

        YOL = Application.ExecutablePath
        For d = Len(YOL) To 1 Step -1
            If Mid(YOL, d, 1) = "\" Then Exit For
        Next d : YOL = Mid(YOL, 1, d)
        X_EXE_Yolu = YOL
        Exit Function
    End Function
    ''' <summary>
    ''' Packs each row of SDT into a 42-character record: stock code 20, quantity 10, unit price 10
    ''' and discount 2 characters, each padded with spaces on the right or cut to length. Records
    ''' are appended to KareBarkod(ii), ten rows per element. The caller must size KareBarkod for
    ''' index MTS. Rows with an empty skod are skipped and leave no gap, so later records in that
    ''' element move forward.
    ''' </summary>
    Public Function KareBarkodOlustur(ByRef KareBarkod() As String, SDT As DataTable) As Boolean
        Dim CSTOK As String = "" : Dim CSKOD As String = "" : Dim CSMIK As Double = 0 : Dim CSFIY As Double = 0
        Dim CSISKO = 0.0R : Dim CDOLG As String = " " : Dim SS As String = "" : Dim SM As String = ""
        Dim SF As String = "" : Dim SI As String = ""
        Dim MTS As Integer
        Dim nSKA As Integer = 0
        Dim ii As Integer = 0 : Dim jj As Integer = 0

        '+++++ Array Satır sayısı hesaplanıyor..R
        MTS = (SDT.Rows.Count) / 10
        For ii = 0 To MTS
            For jj = 0 To 9
                ' The row index is ii*10 + jj, so element ii collects rows 10*ii to 10*ii+9; ii =
                ' 2, jj = 3 reads row 23.
                nSKA = ii + jj + (ii * 9)
                CSKOD = NULA(SDT, nSKA, "skod")
                If CSKOD = "" Then
                Else
                    '+++++ Stok Kodu 20 karaktere Tamamlanıyor..
                    If Len(CSKOD.ToString) < 20 Then
                        ' Code ABC becomes ABC followed by 17 spaces; a code of 20 or more
                        ' characters is cut to its first 20.
                        SS = CSKOD & New String(CChar(CDOLG), 20 - Len(CSKOD))
                    Else        '20 Karakter ise değiştirmiyor..
                        SS = Left(CSKOD.ToString(), 20)
                    End If
                    CSMIK = NULD(SDT, nSKA, "smik")
                    If Len(CSMIK.ToString) < 10 Then
                        ' Quantity 2.5 gives the text 2.5 plus 7 spaces; a number whose text is 10
                        ' characters or longer keeps only its first 10.
                        SM = CSMIK & New String(CChar(CDOLG), 10 - Len(CSMIK.ToString()))
                    Else        '10 Karakter ise değiştirmiyor..
                        SM = Left(CSMIK.ToString(), 10)
                    End If
                    CSFIY = NULD(SDT, nSKA, "sbrmfiy")
                    If Len(CSFIY.ToString) < 10 Then
                        SF = CSFIY & New String(CChar(CDOLG), 10 - Len(CSFIY.ToString()))
                    Else        '10 Karakter ise değiştirmiyor..
                        SF = Left(CSFIY.ToString(), 10)
                    End If
                    '+++++ İsko(2).Haneye Tamamlanıyor..
                    CSISKO = NULD(SDT, nSKA, "sisko")
                    ' The discount gets only two characters: 5 becomes 5 and a space, 15 stays 15,
                    ' and a longer value such as 100 is cut to 10.
                    If Len(CSISKO.ToString) < 2 Then
                        SI = CSISKO & New String(CChar(CDOLG), 2 - Len(CSISKO.ToString()))
                    Else        '2 Karakter ise değiştirmiyor..
                        SI = Left(CSISKO.ToString(), 2)
                    End If
                    ' Records are joined with no separator, which is why KareBarkodOkuma can split
                    ' them at fixed 42-character offsets.
                    KareBarkod(ii) = KareBarkod(ii) & SS & SM & SF & SI
                End If
            Next jj
        Next ii
    End Function
    ''' <summary>
    ''' Splits one KareBarkod element into up to ten 42-character slots starting at positions 1, 43,
    ''' 85 and so on. It adds a row to KBDT for each slot whose code part is not empty. KBDT must
    ''' accept six values in the order 0, trimmed code, empty text, quantity, unit price, discount.
    ''' </summary>
    Public Function KareBarkodOkuma(ByVal KareBarkod As String, ByRef KBDT As DataTable) As Boolean
        Dim SBTSR(9) As String : Dim strkac As Integer = 1 : Dim STOKKOD As String = "" : Dim STMIKTAR As String = ""
        Dim SBRMFIY As String = "" : Dim SISKO As String = "" : Dim STOKMIK As Double = 0 : Dim STOKFIY As Double = 0
        Dim STOKISK As Double = 0
        Dim ss As Integer = 0 : ss = 0
        Do
            ' Mid starting past the end of the string returns an empty string, so slots beyond the
            ' packed records give an empty code and add no row.
            SBTSR(ss) = Mid(KareBarkod, strkac, 42)
            ' The field offsets mirror the writer: code at 1-20, quantity at 21-30, price at 31-40
            ' and discount at 41-42.
            STOKKOD = Mid(SBTSR(ss), 1, 20) : STMIKTAR = Mid(SBTSR(ss), 21, 10) : SBRMFIY = Mid(SBTSR(ss), 31, 10) : SISKO = Mid(SBTSR(ss), 41, 2)
            ' Val reads the leading number and skips the space padding, so 2.5 followed by spaces
            ' yields 2.5.
            STOKMIK = Val(STMIKTAR) : STOKFIY = Val(SBRMFIY) : STOKISK = Val(SISKO)
            If STOKKOD <> "" Then KBDT.Rows.Add(0, STOKKOD.Trim(), "", STOKMIK, STOKFIY, STOKISK)
            strkac += 42
            ss += 1
        Loop While ss <= 9
    End Function
End Module
