' Copies one stock record, identified by its a_id, from the source company's stok table into the
' target company's stok table, along with its accounting codes, lookup references, unit name and
' lot rows. Kopyala_Stok reads the source row and looks in the target for the same a_kod, stopping
' early if it finds one. Otherwise it takes the next target id, loads every source column into a
' Bilgi_Deger array, rewrites the columns that must change, and builds one INSERT from the array.
' The public zet_Islem, zet_Sonuc, zet_Bilgi and Yeni_ID fields carry the outcome back to the
' caller. KB_SQL and HB_SQL must be set before the call, because source reads go through the first
' and target reads and writes through the second. AIRS_Kopyala holds the same result fields and
' passes its two connection values on through Init.
Imports eyaz.eyazdll4

Partial Public Class transfer
    Partial Public Class Stok_Kopyala
        ''' <summary>
        ''' True only when the main INSERT succeeded; every early exit leaves it False.
        ''' </summary>
        Public zet_Islem As Boolean
        ''' <summary>
        ''' Outcome code set by Kopyala_Stok: 0 after a successful insert, 1 when a target row with
        ''' the same code and name already exists, and 2 for a missing source row, a code clash, a
        ''' failed account copy or a failed insert.
        ''' </summary>
        Public zet_Sonuc As Long
        ''' <summary>
        ''' Message text for the caller, filled on every path of Kopyala_Stok; in the clash case the
        ''' ID, code and name lines of the conflicting row are appended.
        ''' </summary>
        Public zet_Bilgi As String
        ''' <summary>
        ''' Target id after the call: the new id on success, the matched target id when the code
        ''' already exists or clashes, the source Id when the source row is missing, 0 when an
        ''' account copy fails and -1 when the insert fails.
        ''' </summary>
        Public Yeni_ID As Long
        ''' <summary>
        ''' KB_SQL is passed to every query that reads source tables and HB_SQL to every read and
        ''' write on the target; both must be assigned before Kopyala_Stok runs.
        ''' </summary>
        Public KB_SQL, HB_SQL As String
        ''' <summary>
        ''' Returns True only when the main insert succeeds, and the public fields carry the detail.
        ''' Every early exit jumps to the ABC label at the end, so nothing after a GoTo runs.
        ''' </summary>
        Public Function Kopyala_Stok(ByVal Id As Long) As Boolean
            Dim M_TABLO As New DataTable
            Dim Y_TABLO As New DataTable
            Dim X_SQL As String = ""
            Dim X_ALAN As String = ""
            Dim X_DEGER As String = ""
            Dim X_IND As Integer = 0
            Dim X_SAYI As Long = 0
            Dim X_K_ID As Long = 0
            Dim X_Y_ID As Long = 0
            Dim SID_Alan As String = ""
            Dim SKOD_Alan As String = ""
            Dim SADI_Alan As String = ""
            Dim SKOD_Deger As String = ""

            Dim B_Yk As String, B_Yf As String

            Dim K_STGrup1 As String = "", K_STGrup2 As String = ""
            Dim K_STGrup3 As String = "", K_STGrup4 As String = ""
            Dim K_STMarka As String = "", K_STModel As String = ""

            Dim K_GrupID As Long
            Dim K_Grup2ID As Long
            Dim K_Grup3ID As Long
            Dim K_Grup4ID As Long
            Dim K_MarkaID As Long
            Dim K_ModelID As Long
            Dim K_CMalim As Long
            Dim K_CMuretim_giris As Long
            Dim K_CMalim_iade As Long
            Dim K_CMressam_giris As Long
            Dim K_CMsatis As Long


            ' These column names are used to fetch the row by id, to match it in the target by
            ' code, and to compare names.
            SID_Alan = "a_id"
            SKOD_Alan = "a_kod"
            SADI_Alan = "a_adi"

            X_ALAN = ""

            ' KUL.tfrm and KUL.yfrm prefix the same table name, giving the source and target stok
            ' tables.
            B_Yk = KUL.tfrm & "stok"
            B_Yf = KUL.yfrm & "stok"

            Dim OSQ1 As String = "", OSQ2 As String = ""
            '*************************************************************************
            X_SQL = "Select * "
            ' Reads the whole source row; only row 0 is used afterwards.
            X_SQL = X_SQL & "  From " & B_Yk
            X_SQL = X_SQL & "  Where " & SID_Alan & " = " & CStr(Id)
            M_TABLO = SQL_TABLO(KB_SQL, X_SQL, "tablo", False, False, False)

            ' No source row: the method returns code 2 and leaves Yeni_ID as the requested Id.
            If M_TABLO.Rows.Count = 0 Then
                Yeni_ID = Id
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & CStr(Id)
                Kopyala_Stok = False
                GoTo ABC
            End If

            X_SQL = "Select * "
            X_SQL = X_SQL & "  From " & B_Yf
            ' The target is matched by a_kod rather than by id, because ids differ between the two
            ' tables. Single quotes are doubled, and N'' keeps the code as a Unicode literal.
            X_SQL = X_SQL & "  Where " & SKOD_Alan & " = N'" & Replace(NULA(M_TABLO, 0, SKOD_Alan), "'", "''") & "'"
            Y_TABLO = SQL_TABLO(HB_SQL, X_SQL, "tablo", False, False, False)

            ' Only the first matching target row is examined.
            If Y_TABLO.Rows.Count > 0 Then
                ' Same code and same trimmed name means the record is already in the target.
                ' Yedek_Kayit_Guncelle gets the source Id and the existing target id, and the
                ' function still returns False, with code 1.
                If Trim(NULA(M_TABLO, 0, SADI_Alan)) = Trim(NULA(Y_TABLO, 0, SADI_Alan)) Then
                    Yeni_ID = NULN(Y_TABLO, 0, SID_Alan)
                    zet_Islem = False
                    zet_Sonuc = 1
                    zet_Bilgi = "Kayıt Zaten Var.."
                    Kopyala_Stok = False
                    Call Yedek_Kayit_Guncelle("stok", Id, Yeni_ID)
                    GoTo ABC
                Else
                    ' Same code but a different name: nothing is written, and the clashing row's
                    ' id, code and name go into zet_Bilgi.
                    Yeni_ID = NULN(Y_TABLO, 0, "a_id")
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen verinin Kodu Aynı Adı Farklı Başka bir kayıt ile çakışması var."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID  : " & NULA(Y_TABLO, 0, "a_id")
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Kod : " & NULA(Y_TABLO, 0, "a_kod")
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Adi : " & NULA(Y_TABLO, 0, "a_adi")
                    Kopyala_Stok = False
                    GoTo ABC
                End If
            End If

            ' MAX_Stok works from B_SQL and KUL.tfrm, so both are pointed at the target for this
            ' one call and then restored. The restore must happen before the later stoklot read,
            ' which uses KUL.tfrm for the source table.
            OSQ1 = B_SQL : OSQ2 = KUL.tfrm
            B_SQL = HB_SQL : KUL.tfrm = KUL.yfrm
            ' The returned value becomes the new a_id. For example, a return of 42 means the copy
            ' is inserted with a_id 42 and Yeni_ID becomes 42 on success.
            X_Y_ID = TSAY.MAX_Stok(1)
            B_SQL = OSQ1 : KUL.tfrm = OSQ2

            '*************************************************************************
            Dim X_Kolon(0 To M_TABLO.Columns.Count - 1) As Bilgi_Deger
            ' Holds one Bilgi_Deger per source column, with its name, .NET type name and row-0
            ' value as text. The column order here fixes the order of the INSERT field and value
            ' lists.
            Call Temizle(X_Kolon)

            For X_IND = 0 To M_TABLO.Columns.Count - 1
                X_Kolon(X_IND).S_1Adi = M_TABLO.Columns(X_IND).ColumnName
                X_Kolon(X_IND).S_2Tip = M_TABLO.Columns(X_IND).DataType.Name
                X_Kolon(X_IND).S_3Veri = NULA(M_TABLO, 0, M_TABLO.Columns(X_IND).ColumnName)
            Next

            ' The new id replaces the source id, and a_giren, a_cikan and a_kalan start at "0" in
            ' the target instead of carrying the source totals.
            X_Kolon(Index_Bul(X_Kolon, "a_id")).S_3Veri = CStr(X_Y_ID)
            X_Kolon(Index_Bul(X_Kolon, "a_giren")).S_3Veri = "0"
            X_Kolon(Index_Bul(X_Kolon, "a_cikan")).S_3Veri = "0"
            X_Kolon(Index_Bul(X_Kolon, "a_kalan")).S_3Veri = "0"
            '*****************************************************************************************
            If Val(Parametre(-1, "101")) = 0 Then
                ' When parameter "101" evaluates to 0, the ten accounting code columns are
                ' blanked. Otherwise each non-empty code is copied through Muhasebe_Kopyala and
                ' replaced by the code it returns.
                X_Kolon(Index_Bul(X_Kolon, "a_malim")).S_3Veri = ""
                X_Kolon(Index_Bul(X_Kolon, "a_muretim_giris")).S_3Veri = ""
                X_Kolon(Index_Bul(X_Kolon, "a_malim_iade")).S_3Veri = ""
                X_Kolon(Index_Bul(X_Kolon, "a_mdiger_giris")).S_3Veri = ""
                X_Kolon(Index_Bul(X_Kolon, "a_msatis")).S_3Veri = ""
                X_Kolon(Index_Bul(X_Kolon, "a_msarf")).S_3Veri = ""
                X_Kolon(Index_Bul(X_Kolon, "a_mfire")).S_3Veri = ""
                X_Kolon(Index_Bul(X_Kolon, "a_msatis_iade")).S_3Veri = ""
                X_Kolon(Index_Bul(X_Kolon, "a_mafiyatfarki")).S_3Veri = ""
                X_Kolon(Index_Bul(X_Kolon, "a_msfiyatfarki")).S_3Veri = ""
            Else
                '*********************************************************************************
                Dim X_Hesap_Kopyala As New transfer.Muhasebe_Kopyala
                ' Each of the ten blocks follows one pattern: Init, then Kopyala_Hesap with id 0
                ' and the code, then abort with code 2 and the helper's message if it reports
                ' Yeni_ID 0, otherwise store its Yeni_Kod. An empty code skips the copy and stays
                ' empty.
                If X_Kolon(Index_Bul(X_Kolon, "a_malim")).S_3Veri <> "" Then
                    X_Hesap_Kopyala.Init()
                    X_Hesap_Kopyala.Kopyala_Hesap(0, X_Kolon(Index_Bul(X_Kolon, "a_malim")).S_3Veri)
                    ' A zero id from the helper is treated as failure, so Yeni_ID is 0 on this
                    ' exit.
                    If X_Hesap_Kopyala.Yeni_ID = 0 Then
                        Yeni_ID = X_Hesap_Kopyala.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = X_Hesap_Kopyala.zet_Bilgi
                        Kopyala_Stok = False
                        GoTo ABC
                    Else
                        X_Kolon(Index_Bul(X_Kolon, "a_malim")).S_3Veri = X_Hesap_Kopyala.Yeni_Kod
                    End If
                Else
                    X_Kolon(Index_Bul(X_Kolon, "a_malim")).S_3Veri = ""
                End If

                If X_Kolon(Index_Bul(X_Kolon, "a_muretim_giris")).S_3Veri <> "" Then
                    X_Hesap_Kopyala.Init()
                    X_Hesap_Kopyala.Kopyala_Hesap(0, X_Kolon(Index_Bul(X_Kolon, "a_muretim_giris")).S_3Veri)
                    If X_Hesap_Kopyala.Yeni_ID = 0 Then
                        Yeni_ID = X_Hesap_Kopyala.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = X_Hesap_Kopyala.zet_Bilgi
                        Kopyala_Stok = False
                        GoTo ABC
                    Else
                        X_Kolon(Index_Bul(X_Kolon, "a_muretim_giris")).S_3Veri = X_Hesap_Kopyala.Yeni_Kod
                    End If
                Else
                    X_Kolon(Index_Bul(X_Kolon, "a_muretim_giris")).S_3Veri = ""
                End If

                If X_Kolon(Index_Bul(X_Kolon, "a_malim_iade")).S_3Veri <> "" Then
                    X_Hesap_Kopyala.Init()
                    X_Hesap_Kopyala.Kopyala_Hesap(0, X_Kolon(Index_Bul(X_Kolon, "a_malim_iade")).S_3Veri)
                    If X_Hesap_Kopyala.Yeni_ID = 0 Then
                        Yeni_ID = X_Hesap_Kopyala.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = X_Hesap_Kopyala.zet_Bilgi
                        Kopyala_Stok = False
                        GoTo ABC
                    Else
                        X_Kolon(Index_Bul(X_Kolon, "a_malim_iade")).S_3Veri = X_Hesap_Kopyala.Yeni_Kod
                    End If
                Else
                    X_Kolon(Index_Bul(X_Kolon, "a_malim_iade")).S_3Veri = ""
                End If

                If X_Kolon(Index_Bul(X_Kolon, "a_mdiger_giris")).S_3Veri <> "" Then
                    X_Hesap_Kopyala.Init()
                    X_Hesap_Kopyala.Kopyala_Hesap(0, X_Kolon(Index_Bul(X_Kolon, "a_mdiger_giris")).S_3Veri)
                    If X_Hesap_Kopyala.Yeni_ID = 0 Then
                        Yeni_ID = X_Hesap_Kopyala.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = X_Hesap_Kopyala.zet_Bilgi
                        Kopyala_Stok = False
                        GoTo ABC
                    Else
                        X_Kolon(Index_Bul(X_Kolon, "a_mdiger_giris")).S_3Veri = X_Hesap_Kopyala.Yeni_Kod
                    End If
                Else
                    X_Kolon(Index_Bul(X_Kolon, "a_mdiger_giris")).S_3Veri = ""
                End If

                If X_Kolon(Index_Bul(X_Kolon, "a_msatis")).S_3Veri <> "" Then
                    X_Hesap_Kopyala.Init()
                    X_Hesap_Kopyala.Kopyala_Hesap(0, X_Kolon(Index_Bul(X_Kolon, "a_msatis")).S_3Veri)
                    If X_Hesap_Kopyala.Yeni_ID = 0 Then
                        Yeni_ID = X_Hesap_Kopyala.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = X_Hesap_Kopyala.zet_Bilgi
                        Kopyala_Stok = False
                        GoTo ABC
                    Else
                        X_Kolon(Index_Bul(X_Kolon, "a_msatis")).S_3Veri = X_Hesap_Kopyala.Yeni_Kod
                    End If
                Else
                    X_Kolon(Index_Bul(X_Kolon, "a_msatis")).S_3Veri = ""
                End If

                If X_Kolon(Index_Bul(X_Kolon, "a_msarf")).S_3Veri <> "" Then
                    X_Hesap_Kopyala.Init()
                    X_Hesap_Kopyala.Kopyala_Hesap(0, X_Kolon(Index_Bul(X_Kolon, "a_msarf")).S_3Veri)
                    If X_Hesap_Kopyala.Yeni_ID = 0 Then
                        Yeni_ID = X_Hesap_Kopyala.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = X_Hesap_Kopyala.zet_Bilgi
                        Kopyala_Stok = False
                        GoTo ABC
                    Else
                        X_Kolon(Index_Bul(X_Kolon, "a_msarf")).S_3Veri = X_Hesap_Kopyala.Yeni_Kod
                    End If
                Else
                    X_Kolon(Index_Bul(X_Kolon, "a_msarf")).S_3Veri = ""
                End If

                If X_Kolon(Index_Bul(X_Kolon, "a_mfire")).S_3Veri <> "" Then
                    X_Hesap_Kopyala.Init()
                    X_Hesap_Kopyala.Kopyala_Hesap(0, X_Kolon(Index_Bul(X_Kolon, "a_mfire")).S_3Veri)
                    If X_Hesap_Kopyala.Yeni_ID = 0 Then
                        Yeni_ID = X_Hesap_Kopyala.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = X_Hesap_Kopyala.zet_Bilgi
                        Kopyala_Stok = False
                        GoTo ABC
                    Else
                        X_Kolon(Index_Bul(X_Kolon, "a_mfire")).S_3Veri = X_Hesap_Kopyala.Yeni_Kod
                    End If
                Else
                    X_Kolon(Index_Bul(X_Kolon, "a_mfire")).S_3Veri = ""
                End If

                If X_Kolon(Index_Bul(X_Kolon, "a_msatis_iade")).S_3Veri <> "" Then
                    X_Hesap_Kopyala.Init()
                    X_Hesap_Kopyala.Kopyala_Hesap(0, X_Kolon(Index_Bul(X_Kolon, "a_msatis_iade")).S_3Veri)
                    If X_Hesap_Kopyala.Yeni_ID = 0 Then
                        Yeni_ID = X_Hesap_Kopyala.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = X_Hesap_Kopyala.zet_Bilgi
                        Kopyala_Stok = False
                        GoTo ABC
                    Else
                        X_Kolon(Index_Bul(X_Kolon, "a_msatis_iade")).S_3Veri = X_Hesap_Kopyala.Yeni_Kod
                    End If
                Else
                    X_Kolon(Index_Bul(X_Kolon, "a_msatis_iade")).S_3Veri = ""
                End If


                If X_Kolon(Index_Bul(X_Kolon, "a_mafiyatfarki")).S_3Veri <> "" Then
                    X_Hesap_Kopyala.Init()
                    X_Hesap_Kopyala.Kopyala_Hesap(0, X_Kolon(Index_Bul(X_Kolon, "a_mafiyatfarki")).S_3Veri)
                    If X_Hesap_Kopyala.Yeni_ID = 0 Then
                        Yeni_ID = X_Hesap_Kopyala.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = X_Hesap_Kopyala.zet_Bilgi
                        Kopyala_Stok = False
                        GoTo ABC
                    Else
                        X_Kolon(Index_Bul(X_Kolon, "a_mafiyatfarki")).S_3Veri = X_Hesap_Kopyala.Yeni_Kod
                    End If
                Else
                    X_Kolon(Index_Bul(X_Kolon, "a_mafiyatfarki")).S_3Veri = ""
                End If

                ' This is the last account column. Once it passes, every non-empty account column
                ' in the array holds a code returned by the helper.
                If X_Kolon(Index_Bul(X_Kolon, "a_msfiyatfarki")).S_3Veri <> "" Then
                    X_Hesap_Kopyala.Init()
                    X_Hesap_Kopyala.Kopyala_Hesap(0, X_Kolon(Index_Bul(X_Kolon, "a_msfiyatfarki")).S_3Veri)
                    If X_Hesap_Kopyala.Yeni_ID = 0 Then
                        Yeni_ID = X_Hesap_Kopyala.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = X_Hesap_Kopyala.zet_Bilgi
                        Kopyala_Stok = False
                        GoTo ABC
                    Else
                        X_Kolon(Index_Bul(X_Kolon, "a_msfiyatfarki")).S_3Veri = X_Hesap_Kopyala.Yeni_Kod
                    End If
                Else
                    X_Kolon(Index_Bul(X_Kolon, "a_msfiyatfarki")).S_3Veri = ""
                End If
            End If

            ' When parameter "107" is non-zero, the thirteen price columns are written as 0, so
            ' the copy is inserted without the source prices.
            If Val(Parametre(-1, "107")) <> 0 Then
                X_Kolon(Index_Bul(X_Kolon, "a_sfiyat")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_afiyat")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_ofiyat1")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_ofiyat2")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_ofiyat3")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_ofiyat4")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_ofiyat5")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_ofiyat6")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_intpfiyat")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_intvfiyat")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_2brmfiy")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_1brmfiy")).S_3Veri = CStr(0)
                X_Kolon(Index_Bul(X_Kolon, "a_dipfiyat")).S_3Veri = CStr(0)
            End If
            '*****************************************************************************************
            K_GrupID = KopyalaST_Yazar(CLng(Val(X_Kolon(Index_Bul(X_Kolon, "a_yazar")).S_3Veri)))
            ' Each reference column is read as a number, where Val gives 0 for empty text, and
            ' passed to a Kopyala helper that returns the id to store. a_yazar, a_yayinevi and
            ' a_otvid each have their own helper, and the eight a_*kurid columns all go through
            ' Kopyala_ST_Dkur. Follow the column names, not the K_ variable names, which are only
            ' holders.
            K_Grup2ID = KopyalaST_Yayin(CLng(Val(X_Kolon(Index_Bul(X_Kolon, "a_yayinevi")).S_3Veri)))
            K_Grup3ID = KopyalaST_OTV(CLng(Val(X_Kolon(Index_Bul(X_Kolon, "a_otvid")).S_3Veri)))
            K_Grup4ID = Kopyala_ST_Dkur(CLng(Val(X_Kolon(Index_Bul(X_Kolon, "a_afkurid")).S_3Veri)))
            K_MarkaID = Kopyala_ST_Dkur(CLng(Val(X_Kolon(Index_Bul(X_Kolon, "a_sfkurid")).S_3Veri)))
            K_ModelID = Kopyala_ST_Dkur(CLng(Val(X_Kolon(Index_Bul(X_Kolon, "a_ofkurid1")).S_3Veri)))
            K_CMalim = Kopyala_ST_Dkur(CLng(Val(X_Kolon(Index_Bul(X_Kolon, "a_ofkurid2")).S_3Veri)))
            K_CMuretim_giris = Kopyala_ST_Dkur(CLng(Val(X_Kolon(Index_Bul(X_Kolon, "a_ofkurid3")).S_3Veri)))
            K_CMalim_iade = Kopyala_ST_Dkur(CLng(Val(X_Kolon(Index_Bul(X_Kolon, "a_ofkurid4")).S_3Veri)))
            K_CMressam_giris = Kopyala_ST_Dkur(CLng(Val(X_Kolon(Index_Bul(X_Kolon, "a_ofkurid5")).S_3Veri)))
            K_CMsatis = Kopyala_ST_Dkur(CLng(Val(X_Kolon(Index_Bul(X_Kolon, "a_ofkurid6")).S_3Veri)))

            ' Results are written back only after every helper has run, so each helper is given
            ' the original source value.
            X_Kolon(Index_Bul(X_Kolon, "a_yazar")).S_3Veri = CStr(K_GrupID)
            X_Kolon(Index_Bul(X_Kolon, "a_yayinevi")).S_3Veri = CStr(K_Grup2ID)
            X_Kolon(Index_Bul(X_Kolon, "a_otvid")).S_3Veri = CStr(K_Grup3ID)

            X_Kolon(Index_Bul(X_Kolon, "a_afkurid")).S_3Veri = CStr(K_Grup4ID)
            X_Kolon(Index_Bul(X_Kolon, "a_sfkurid")).S_3Veri = CStr(K_MarkaID)

            X_Kolon(Index_Bul(X_Kolon, "a_ofkurid1")).S_3Veri = CStr(K_ModelID)
            X_Kolon(Index_Bul(X_Kolon, "a_ofkurid2")).S_3Veri = CStr(K_CMalim)
            X_Kolon(Index_Bul(X_Kolon, "a_ofkurid3")).S_3Veri = CStr(K_CMuretim_giris)
            X_Kolon(Index_Bul(X_Kolon, "a_ofkurid4")).S_3Veri = CStr(K_CMalim_iade)
            X_Kolon(Index_Bul(X_Kolon, "a_ofkurid5")).S_3Veri = CStr(K_CMressam_giris)
            X_Kolon(Index_Bul(X_Kolon, "a_ofkurid6")).S_3Veri = CStr(K_CMsatis)
            '*****************************************************************************************
            For X_IND = 0 To M_TABLO.Columns.Count - 1
                ' The first column starts both lists and the rest are appended after ", ". For
                ' example, columns a_id, a_kod and a_adi give X_ALAN "a_id, a_kod, a_adi" and
                ' X_DEGER with their three Tip_Don results in the same order. This depends on
                ' X_ALAN being emptied at the start of the method.
                If X_ALAN = "" Then
                    X_ALAN = X_Kolon(X_IND).S_1Adi
                    ' Tip_Don turns the stored text into the value text for the INSERT, based on
                    ' the column's type name.
                    X_DEGER = Tip_Don(X_Kolon(X_IND).S_3Veri, X_Kolon(X_IND).S_2Tip)
                Else
                    X_ALAN = X_ALAN & ", " & X_Kolon(X_IND).S_1Adi
                    X_DEGER = X_DEGER & ", " & Tip_Don(X_Kolon(X_IND).S_3Veri, X_Kolon(X_IND).S_2Tip)
                End If
            Next

            X_SQL = ""
            ' Every source column is inserted by name, so the target stok table needs columns of
            ' the same names.
            X_SQL = "INSERT INTO " & B_Yf & " ( "
            X_SQL = X_SQL & " " & X_ALAN & " )"
            X_SQL = X_SQL & " Values ( "
            X_SQL = X_SQL & " " & X_DEGER & " )"

            ' The result of SQL_KOS decides success. The third argument is True here and False for
            ' the follow-up inserts below.
            zet_Islem = SQL_KOS(HB_SQL, X_SQL, True)

            ' The follow-up copies run only after a successful insert, and none of their results
            ' change the return value or the zet_ fields.
            If zet_Islem = True Then
                Yeni_ID = X_Y_ID
                zet_Sonuc = 0
                zet_Bilgi = "Kayıt Başarı İle Eklendi."
                Kopyala_Stok = zet_Islem

                ' Group, brand and model values are taken from the array after the insert and
                ' passed to the helpers that copy those lookups.
                K_STGrup1 = X_Kolon(Index_Bul(X_Kolon, "a_grup1")).S_3Veri
                K_STGrup2 = X_Kolon(Index_Bul(X_Kolon, "a_grup2")).S_3Veri
                K_STGrup3 = X_Kolon(Index_Bul(X_Kolon, "a_grup3")).S_3Veri
                K_STGrup4 = X_Kolon(Index_Bul(X_Kolon, "a_grup4")).S_3Veri
                K_STMarka = X_Kolon(Index_Bul(X_Kolon, "a_marka")).S_3Veri
                K_STModel = X_Kolon(Index_Bul(X_Kolon, "a_model")).S_3Veri

                Call Kopyala_STGrup1(K_STGrup1)
                Call Kopyala_STGrups(K_STGrup1, K_STGrup2, K_STGrup3, K_STGrup4)
                Call Kopyala_STMarMod(K_STMarka, K_STModel)

                X_SQL = ""
                ' Inserts the stock's unit name into the target stokbrm table, with quotes
                ' doubled; the result is not checked.
                X_SQL = "INSERT INTO " & KUL.yfrm & "stokbrm (a_adi)"
                X_SQL = X_SQL & " VALUES (N'" & Replace(X_Kolon(Index_Bul(X_Kolon, "a_birim")).S_3Veri, "'", "''") & "')"
                SQL_KOS(HB_SQL, X_SQL, False)

                ' Lot rows linked to the source record by a_sid are read from the source, using
                ' KUL.tfrm as restored above.
                X_SQL = "Select * "
                X_SQL = X_SQL & "  From " & KUL.tfrm & "stoklot"
                X_SQL = X_SQL & "  Where a_sid = " & CStr(Id)
                M_TABLO = SQL_TABLO(KB_SQL, X_SQL, "tablo", False, False, False)

                If M_TABLO.Rows.Count > 0 Then
                    ' Sized once to the stoklot column count, then cleared with Temizle for every
                    ' row.
                    Dim X_Kolon2() As Bilgi_Deger
                    ReDim X_Kolon2(0 To M_TABLO.Columns.Count - 1)

                    For X_SAYI = 0 To M_TABLO.Rows.Count - 1
                        ' Unlike the main row, the field and value lists must be reset for each
                        ' row; otherwise each INSERT would repeat the previous rows' columns.
                        X_ALAN = ""
                        X_DEGER = ""
                        Call Temizle(X_Kolon2)

                        For X_IND = 0 To M_TABLO.Columns.Count - 1
                            X_Kolon2(X_IND).S_1Adi = M_TABLO.Columns(X_IND).ColumnName
                            X_Kolon2(X_IND).S_2Tip = M_TABLO.Columns(X_IND).DataType.Name
                            X_Kolon2(X_IND).S_3Veri = NULA(M_TABLO, X_SAYI, M_TABLO.Columns(X_IND).ColumnName)
                        Next

                        ' Only a_sid changes, pointing each lot row at the new stock id; all other
                        ' columns, including any id column, are copied as they are.
                        X_Kolon2(Index_Bul(X_Kolon2, "a_sid")).S_3Veri = CStr(Yeni_ID)

                        For X_IND = 0 To M_TABLO.Columns.Count - 1
                            If X_ALAN = "" Then
                                X_ALAN = X_Kolon2(X_IND).S_1Adi
                                X_DEGER = Tip_Don(X_Kolon2(X_IND).S_3Veri, X_Kolon2(X_IND).S_2Tip)
                            Else
                                X_ALAN = X_ALAN & ", " & X_Kolon2(X_IND).S_1Adi
                                X_DEGER = X_DEGER & ", " & Tip_Don(X_Kolon2(X_IND).S_3Veri, X_Kolon2(X_IND).S_2Tip)
                            End If
                        Next

                        X_SQL = ""
                        X_SQL = "INSERT INTO " & KUL.yfrm & "stoklot ( "
                        X_SQL = X_SQL & " " & X_ALAN & " )"
                        X_SQL = X_SQL & " Values ( "
                        X_SQL = X_SQL & " " & X_DEGER & " )"

                        ' Each lot row is a separate INSERT whose result is ignored, so a failed
                        ' row does not stop the loop.
                        SQL_KOS(HB_SQL, X_SQL, False)
                    Next
                End If
            Else
                ' Insert failed: Yeni_ID becomes -1 and zet_Sonuc 2, and zet_Islem, which is False
                ' here, is returned.
                Yeni_ID = -1
                zet_Sonuc = 2
                zet_Bilgi = "SQL ekleme işlemi başarısız."
                Kopyala_Stok = zet_Islem
            End If
' Common exit for every early return and for the normal end.
ABC:
        End Function
    End Class

    Partial Public Class AIRS_Kopyala
        ''' <summary>
        ''' Same result fields as Stok_Kopyala; zet_Sonuc and Yeni_ID start at 0, and both
        ''' connection values start as empty text.
        ''' </summary>
        Public zet_Islem As Boolean
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String
        Public Yeni_ID As Long = 0
        Public KB_SQL As String = "", HB_SQL As String = ""

        ''' <summary>
        ''' Copies KB_SQL and HB_SQL into XKB_SQL and XHB_SQL. Assign the two fields first, because
        ''' values set after Init are not picked up by it.
        ''' </summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub


    End Class


End Class
