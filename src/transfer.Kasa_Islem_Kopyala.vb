' Copies one nakitgc row, chosen by Tur and Id, from the tables under KUL.tper into the tables
' under KUL.yper on the HB_SQL connection, together with the rows tied to it by a_yertur/a_yerid.
' Before any row is written, the cari or kasa records it refers to are copied with Cari_Kopyala
' and Kasa_Kopyala, so the new rows can carry their new ids. Each copied row gets a fresh a_id
' from TSAY on the target side. After a successful insert, BG updates balances on the target.
' B_SQL, KUL.tper and KUL.tfrm are switched to the target only around those calls and then put
' back. The outcome is reported through the return value and through Yeni_ID, zet_Islem, zet_Sonuc
' and zet_Bilgi.
Imports eyaz.eyazdll4

Partial Public Class transfer
    Partial Public Class Kasa_Islem_Kopyala
        ''' <summary>
        ''' Tur decides which copy path runs: 29, 30, 72, 114 and 115 each have one. Id is the a_id
        ''' of the source row. The method returns True only if the last insert it runs succeeds. For
        ''' any other Tur, the related records are still copied, but no insert path matches and
        ''' False is returned.
        ''' </summary>
        Public Function Fisi_Yedekle(Tur As Long, Id As Long) As Boolean
            Dim TBakiye As Double
            Dim FatDurum As Long
            Dim FatNo As String
            Dim UsrNo As Long
            Dim TarNo As Long
            Dim MebNo As Long
            Dim SonucNo As Long
            Dim Mebla As Double
            Dim HsKur As Double
            Dim HsBirim As Double
            Dim mebla2 As Double
            Dim YedFrmNo As Long
            Dim YedYerId As Long
            Dim YerTp As Long
            Dim YerId As Long
            Dim TblM$, TbIn$
            Dim K_ad2 As Boolean
            Dim Xt As String
            Dim rd_EklGnc As DataTable
            Dim RdDov As DataTable
            Dim bVeriTp As DataTable
            Dim OlBag As Boolean
            Dim A As Long
            Dim AD, DG As String
            Dim Vt As String
            Dim RdTip As DataTable
            Dim Mx As Long
            Dim RdVal As DataTable
            Dim eFrm As String
            Dim efrmNo As String
            Dim Yerel As Boolean
            Dim Sunucu As Boolean
            Dim SqlBaglanti As String
            Dim I As Integer
            Dim YedID As Long
            Dim BnkId As Long
            Dim KasId As Long
            Dim FirId As Long
            Dim CarId As Long
            Dim GbrId As Long
            Dim AdGnd As String
            Dim SqlDeger As String
            Dim BA As String
            Dim OID As Long
            Dim YID As Long
            Dim Gelir As String
            Dim Gider As String
            Dim OKId As Long
            Dim GBTab As String
            Dim YBTab As String
            Dim K_Gelir As Long
            Dim K_Gider As Long
            Dim Satir As Long
            Dim GeGi As Boolean
            Dim FrmNo As String
            Dim FrmNo2 As String
            Dim FPrmID As String
            Dim YFPrmID As Long
            Dim MakTbl As String
            Dim MakyerTbl As String
            Dim RdFis As DataTable
            Dim SpVar As Boolean
            Dim RdYFis As DataTable
            Dim CH_Id As Long
            Dim VtBak As String
            Dim HsBak As String
            Dim RdSip As DataTable
            Dim FirmaID As String
            Dim YFirmaID As String
            Dim RdYSip As DataTable
            Dim YSipID As Long
            Dim SipID2 As Long
            Dim Kds As String
            Dim YKds As String
            Dim Gnc As String
            Dim YGnc As String
            Dim AtlanacakKDV As String
            Dim YatlanacakKDV As String = ""
            Dim YAtlKDV As Double
            Dim AtlanKDV As String
            Dim YAtlanKDV As String
            Dim YDeger As DataTable
            Dim RdData As DataTable
            Dim Kol_İnd As String
            Dim SplitArray() As String
            Dim YKDV As Double
            Dim SipIndirim As Double
            ' Stays 0 unless Cari_Kopyala runs, so for Tur 114 and 115 the copied row is written
            ' with a_ref_id = 0.
            Dim CariId As Long
            ' Target-side id of the kasa named by the source row's a_kasa_id. This kasa is copied
            ' for every Tur that gets past the duplicate check.
            Dim KasaID As Long
            ' Target-side id of the kasa named by a_ref_id. It is set only for Tur 72, where
            ' a_ref_id points at a second kasa rather than a cari.
            Dim KasaId2 As Long
            Dim SpTur As Long
            Dim res As Boolean
            Dim A_Kasa_ID As Long
            Dim A_ID As Long
            ' New a_id of the main copied row. The rows copied with it get this value in a_yerid,
            ' so the link between them holds in the target tables.
            Dim YAtlanID As Long
            Dim FirmaVer As String
            Dim MsFirmaVer As String
            Dim NakTable As String
            Dim YNakTable As String
            Dim FisMaxNo As Long
            Dim FisMaxNo2 As Long
            Dim RdNak As DataTable
            ' One entry per column of the source row: S_1Adi holds the column name, S_2Tip the
            ' .NET type name, and S_3Veri the value. Index_Bul finds entries by name so chosen
            ' columns can be overwritten before the INSERT is built.
            Dim Deger() As Bilgi_Deger
            Dim SqlTipI As Integer
            ' Amount of the row just prepared, read from a_mebla. It is kept so the balance calls
            ' after a successful insert use the same amount that was written.
            Dim VeriBeklien As Double

            Fisi_Yedekle = False
            CariId = 0
            KasaID = 0
            KasaId2 = 0
            Xt = ""
            ' Reads the source row first, so its a_islemno can be checked for a clash in the
            ' target table before any copying starts.
            Xt = "SELECT a_kasa_id, a_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_tur, a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
            Xt = Xt & " FROM " & KUL.tper & "nakitgc "
            Xt = Xt & " WHERE a_tur=" & Tur & " AND a_id=" & Id & ""
            RdNak = SQL_TABLO(B_SQL, Xt, "FIS", False, False, False)
            Xt = ""
            Xt = "SELECT a_kasa_id, a_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_tur, a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
            Xt = Xt & " FROM " & KUL.yper & "nakitgc "
            ' a_islemno is quoted as an N'' literal, with each single quote doubled. Tur and Id
            ' are Long and go in as plain numbers.
            Xt = Xt & " WHERE a_tur=" & Tur & " AND a_islemno =N'" & Replace(NULA(RdNak, 0, "a_islemno"), "'", "''") & "'"
            rd_EklGnc = SQL_TABLO(KUL.Y_SQL, Xt, "YFIS", False, False, False)
            ' Any nonzero row count counts as True, so the question is asked when one or more
            ' target rows share the a_islemno.
            If rd_EklGnc.Rows.Count Then
                ' If the user answers no, the method stops before anything is copied. zet_Sonuc 99
                ' marks this cancel by the user, apart from the value 2 used for failures.
                If SORU("Uyarı", "Yedeklenmek istenilen işlem numarası tekrarlıyor. Yinede Yedeklemek İstiyor musunuz?", "HE") = XL_Hayir Then
                    Me.Yeni_ID = -1
                    Me.zet_Islem = False
                    Me.zet_Sonuc = 99
                    Me.zet_Bilgi = "İşlem No Tekrarı " & vbCrLf & "Kullanıcı Tarafından Yedekleme İptal Edildi."
                    Return False
                End If
            End If
            ' Tur 72 treats a_ref_id as a kasa id, so Kasa_Kopyala runs on it. Tur 114 and 115
            ' copy nothing for a_ref_id. Every other Tur treats a_ref_id as a cari id.
            If Tur <> 72 Then
                If Tur <> 114 And Tur <> 115 Then
                    Dim Trn_CariKopyala As New transfer.Cari_Kopyala
                    Trn_CariKopyala.KB_SQL = B_SQL
                    Trn_CariKopyala.HB_SQL = KUL.Y_SQL
                    Trn_CariKopyala.Init()
                    Call Trn_CariKopyala.Kopyala_Cari(NULN(RdNak, 0, "a_ref_id"))
                    ' A result with zet_Islem False but zet_Sonuc 1 is still accepted, and its
                    ' Yeni_ID is used. Any other zet_Sonuc stops the method with zet_Sonuc 2 and
                    ' the copier's message added to zet_Bilgi.
                    If Trn_CariKopyala.zet_Islem = False Then
                        If Trn_CariKopyala.zet_Sonuc <> 1 Then
                            Me.Yeni_ID = -1
                            Me.zet_Islem = False
                            Me.zet_Sonuc = 2
                            Me.zet_Bilgi = "Cari " & vbCrLf & Trn_CariKopyala.zet_Bilgi
                            Return False
                        Else
                            CariId = Trn_CariKopyala.Yeni_ID
                        End If
                    Else
                        CariId = Trn_CariKopyala.Yeni_ID
                    End If
                End If
            Else
                Dim Trn_KasaKopyala As New transfer.Kasa_Kopyala
                Trn_KasaKopyala.KB_SQL = B_SQL
                Trn_KasaKopyala.HB_SQL = KUL.Y_SQL
                Trn_KasaKopyala.Init()
                ' The same acceptance rule as for the cari copy applies: only a zet_Sonuc other
                ' than 1 on a failed copy stops the method.
                Call Trn_KasaKopyala.Kopyala_Kasa(NULN(RdNak, 0, "a_ref_id"))
                If Trn_KasaKopyala.zet_Islem = False Then
                    If Trn_KasaKopyala.zet_Sonuc <> 1 Then
                        Me.Yeni_ID = -1
                        Me.zet_Islem = False
                        Me.zet_Sonuc = 2
                        Me.zet_Bilgi = "Virman Kasa " & vbCrLf & Trn_KasaKopyala.zet_Bilgi
                        Return False
                    Else
                        KasaId2 = Trn_KasaKopyala.Yeni_ID
                    End If
                Else
                    KasaId2 = Trn_KasaKopyala.Yeni_ID
                End If
            End If
            ' A separate Kasa_Kopyala instance copies the kasa in a_kasa_id. For Tur 72 this kasa
            ' and the one in a_ref_id may differ, and each gets its own target id.
            Dim Trn_KasaKopyala2 As New transfer.Kasa_Kopyala
            Trn_KasaKopyala2.KB_SQL = B_SQL
            Trn_KasaKopyala2.HB_SQL = KUL.Y_SQL
            Trn_KasaKopyala2.Init()
            ' On Tur 72, if a_kasa_id and a_ref_id name the same kasa, Kopyala_Kasa is called
            ' twice for it. Each result is taken through the same zet_Sonuc rule.
            Call Trn_KasaKopyala2.Kopyala_Kasa(NULN(RdNak, 0, "a_kasa_id"))
            If Trn_KasaKopyala2.zet_Islem = False Then
                If Trn_KasaKopyala2.zet_Sonuc <> 1 Then
                    Me.Yeni_ID = -1
                    Me.zet_Islem = False
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "İşlem Kasa " & vbCrLf & Trn_KasaKopyala2.zet_Bilgi
                    Return False
                Else
                    KasaID = Trn_KasaKopyala2.Yeni_ID
                End If
            Else
                KasaID = Trn_KasaKopyala2.Yeni_ID
            End If
            ' Both table names are fixed here, so the temporary switches of KUL.tper further down
            ' do not change which tables are read or written.
            NakTable = KUL.tper & "nakitgc"
            YNakTable = KUL.yper & "nakitgc"
            ' A Tur 29 or 30 record is copied only with its counter-entry, so that is looked up
            ' before anything is written.
            If Tur = 29 Or Tur = 30 Then
                ' Example: Tur 29 and Id 15 give "a_yertur = 29 AND a_yerid = 15 AND a_tur <> 29".
                ' That finds the row whose a_yerid points back at the source row and whose type
                ' differs from it.
                Xt = "Select a_id "
                Xt = Xt & "  From " & NakTable
                Xt = Xt & "  Where a_yertur = " & Tur & " AND a_yerid = " & Id & " AND a_tur  <> " & Tur & ""
                RdData = SQL_TABLO(Me.KB_SQL, Xt, "tablo", False, False, False)
                If RdData.Rows.Count = 0 Then
                    Me.Yeni_ID = -1
                    Me.zet_Islem = False
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If
            End If
            If Tur = 29 Or Tur = 114 Then
                ' The row is read again with every column, because the INSERT below copies all
                ' columns by name.
                Xt = "Select * "
                Xt = Xt & "  From " & NakTable
                Xt = Xt & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                RdNak = SQL_TABLO(Me.KB_SQL, Xt, "tablo", False, False, False)
                If RdNak.Rows.Count = 0 Then
                    Me.Yeni_ID = -1
                    Me.zet_Islem = False
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If
                ' B_SQL and KUL.tper are pointed at the target only while TSAY picks the next id,
                ' so the number comes from the target table. Both are restored straight after,
                ' because the later switches save and restore B_SQL.
                eFrm = B_SQL
                efrmNo = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' The new id for this Tur is taken from the target side. It is kept in YAtlanID so
                ' the row copied with it can point back at it.
                A_ID = TSAY.MAX_FIS_KASA(Tur, 1)
                YAtlanID = A_ID

                B_SQL = eFrm
                KUL.tper = efrmNo

                ' The array is sized to the column count of the freshly read row and cleared with
                ' Temizle before it is filled.
                ReDim Deger(RdNak.Columns.Count - 1)
                Call Temizle(Deger)
                I = 0
                ' Every column is captured in order. The type name comes from the DataColumn (for
                ' example "Int64" or "String") and is passed with the value to Tip_Don when the
                ' VALUES list is built.
                For I = 0 To RdNak.Columns.Count - 1
                    Deger(I).S_1Adi = RdNak.Columns(I).ColumnName
                    Deger(I).S_2Tip = RdNak.Columns(I).DataType.Name
                    Deger(I).S_3Veri = NULA(RdNak, 0, RdNak.Columns(I).ColumnName)
                Next
                '-------- Yeni eklenen Tabloya göre kayıtlar ayarlanacak 

                Deger(Index_Bul(Deger, "a_id")).S_3Veri = A_ID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz
                ' The main row gets its own new id in a_yerid as well as in a_id.
                Deger(Index_Bul(Deger, "a_yerid")).S_3Veri = A_ID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz
                ' a_ref_id and a_kasa_id are moved to the target-side ids from the earlier copies.
                ' For Tur 114, CariId is still 0 here.
                Deger(Index_Bul(Deger, "a_ref_id")).S_3Veri = CariId ''kaynagı tekrar girildiginden asıl karşılığı bir olacak diye..
                Deger(Index_Bul(Deger, "a_kasa_id")).S_3Veri = KasaID ''kaynagı tekrar girildiginden asıl karşılığı bir olacak diye..

                ' Val reads the leading number from the text of a_mebla. This amount is what the
                ' balance calls add after the insert.
                VeriBeklien = Val(Deger(Index_Bul(Deger, "a_mebla")).S_3Veri)

                AD = ""
                DG = ""

                ' Builds the column list and the value list in the same order. Example: columns
                ' a_kasa_id and a_id give AD "a_kasa_id, a_id" and DG with the two formatted
                ' values joined by ", ".
                For I = 0 To RdNak.Columns.Count - 1
                    If AD = "" Then
                        AD = Deger(I).S_1Adi
                        DG = Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)
                    Else
                        AD = AD & ", " & Deger(I).S_1Adi
                        DG = DG & ", " & Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)

                    End If
                Next
                Xt = ""
                ' Every column of the source row is named in the INSERT, so the target table needs
                ' each of those columns.
                Xt = "INSERT INTO " & YNakTable & " ( "
                Xt = Xt & " " & AD
                Xt = Xt & " )"
                Xt = Xt & " Values ( "
                Xt = Xt & " " & DG
                Xt = Xt & " )"
                ' The result of SQL_KOS goes straight into zet_Islem, so the success branch and
                ' the return value both follow the target insert.
                zet_Islem = SQL_KOS(HB_SQL, Xt, True)
                If zet_Islem = True Then
                    Me.Yeni_ID = A_ID
                    Me.zet_Sonuc = 0
                    Me.zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Hesap Guncellemesi alınacak.

                    FrmNo = B_SQL
                    ' The balance calls run with B_SQL on the target and KUL.tfrm switched to
                    ' KUL.yfrm. Both are restored afterwards.
                    FrmNo2 = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm
                    ' Only Tur 29 updates the cari balance, with "A+", while the kasa gets "B+".
                    ' Tur 114 updates only the kasa, also with "B+".
                    If Tur = 29 Then
                        Call BG.cari_guncelle(CariId, VeriBeklien, "A+")
                    End If
                    Call BG.kasa_guncelle(KasaID, VeriBeklien, "B+")
                    B_SQL = FrmNo
                    KUL.tfrm = FrmNo2

                Else
                    Me.Yeni_ID = -1
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "SQL ekleme işlemi başarısız."
                    ' A failed main insert returns here, so no counter-entry is written and no
                    ' balance is changed.
                    Fisi_Yedekle = zet_Islem
                    Return False
                End If

                'Burda karşı işlemler yapılacak değişiklikler..
                If Tur = 29 Then
                    ' The counter-entry is read again with all columns for the copy. It uses the
                    ' same filter as the earlier check.
                    Xt = "Select * "
                    Xt = Xt & "  From " & NakTable
                    Xt = Xt & "  Where a_yertur = " & Tur & " AND a_yerid = " & Id & " AND a_tur  <> " & Tur & ""
                    RdNak = SQL_TABLO(Me.KB_SQL, Xt, "tablo", False, False, False)
                    ' The counter-entry was found before anything was written, so this exit is
                    ' reached only if it was removed since.
                    If RdNak.Rows.Count = 0 Then
                        Me.Yeni_ID = -1
                        Me.zet_Islem = False
                        Me.zet_Sonuc = 2
                        Me.zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                        Me.zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                        Me.zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                        Return False
                    End If
                    eFrm = B_SQL
                    efrmNo = KUL.tper
                    B_SQL = HB_SQL
                    KUL.tper = KUL.yper
                    ' The id for the counter-entry comes from MAX_FIS_CH, using the
                    ' counter-entry's own a_tur rather than Tur, again with the target switched
                    ' in.
                    A_ID = TSAY.MAX_FIS_CH(NULN(RdNak, 0, "a_tur"), 1)
                    B_SQL = eFrm
                    KUL.tper = efrmNo

                    ReDim Deger(RdNak.Columns.Count - 1)
                    Call Temizle(Deger)
                    I = 0
                    For I = 0 To RdNak.Columns.Count - 1
                        Deger(I).S_1Adi = RdNak.Columns(I).ColumnName
                        Deger(I).S_2Tip = RdNak.Columns(I).DataType.Name
                        Deger(I).S_3Veri = NULA(RdNak, 0, RdNak.Columns(I).ColumnName)
                    Next
                    '-------- Yeni eklenen Tabloya göre kayıtlar ayarlanacak 

                    Deger(Index_Bul(Deger, "a_id")).S_3Veri = A_ID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz
                    ' a_yerid is pointed at YAtlanID, the new id of the main row, so the pair
                    ' stays linked on the target side.
                    Deger(Index_Bul(Deger, "a_yerid")).S_3Veri = YAtlanID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz 
                    Deger(Index_Bul(Deger, "a_ref_id")).S_3Veri = CariId ''kaynagı tekrar girildiginden asıl karşılığı bir olacak diye..
                    ' The counter-entry row must have an a_cari_id column for Index_Bul to find.
                    ' Both a_ref_id and a_cari_id get the copied cari's id.
                    Deger(Index_Bul(Deger, "a_cari_id")).S_3Veri = CariId ''kaynagı tekrar girildiginden asıl karşılığı bir olacak diye..
                    VeriBeklien = Val(Deger(Index_Bul(Deger, "a_mebla")).S_3Veri)
                    AD = ""
                    DG = ""
                    For I = 0 To RdNak.Columns.Count - 1
                        If AD = "" Then
                            AD = Deger(I).S_1Adi
                            DG = Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)
                        Else
                            AD = AD & ", " & Deger(I).S_1Adi
                            DG = DG & ", " & Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)

                        End If
                    Next
                    Xt = ""
                    Xt = "INSERT INTO " & YNakTable & " ( "
                    Xt = Xt & " " & AD
                    Xt = Xt & " )"
                    Xt = Xt & " Values ( "
                    Xt = Xt & " " & DG
                    Xt = Xt & " )"
                    zet_Islem = SQL_KOS(HB_SQL, Xt, True)
                    If zet_Islem = True Then
                        Me.Yeni_ID = A_ID
                        Me.zet_Sonuc = 0
                        Me.zet_Bilgi = "Kayıt Başarı İle Eklendi."
                        Fisi_Yedekle = zet_Islem
                    Else
                        Me.Yeni_ID = -1
                        Me.zet_Sonuc = 2
                        Me.zet_Bilgi = "SQL ekleme işlemi başarısız."
                        Fisi_Yedekle = zet_Islem
                    End If

                End If
            End If
            ' This path mirrors Tur 29 and 114, with a new id from MAX_FIS_KASA and the same
            ' rewrite of a_id, a_yerid, a_ref_id and a_kasa_id. Only the signs passed to the
            ' balance calls differ.
            If Tur = 30 Or Tur = 115 Then
                '--------------------------------------------------------
                Xt = "Select * "
                Xt = Xt & "  From " & NakTable
                Xt = Xt & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                RdNak = SQL_TABLO(Me.KB_SQL, Xt, "tablo", False, False, False)
                If RdNak.Rows.Count = 0 Then
                    Me.Yeni_ID = -1
                    Me.zet_Islem = False
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If
                eFrm = B_SQL
                efrmNo = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                A_ID = TSAY.MAX_FIS_KASA(Tur, 1)
                YAtlanID = A_ID

                B_SQL = eFrm
                KUL.tper = efrmNo

                ReDim Deger(RdNak.Columns.Count - 1)
                Call Temizle(Deger)
                I = 0
                For I = 0 To RdNak.Columns.Count - 1
                    Deger(I).S_1Adi = RdNak.Columns(I).ColumnName
                    Deger(I).S_2Tip = RdNak.Columns(I).DataType.Name
                    Deger(I).S_3Veri = NULA(RdNak, 0, RdNak.Columns(I).ColumnName)
                Next
                '-------- Yeni eklenen Tabloya göre kayıtlar ayarlanacak 

                Deger(Index_Bul(Deger, "a_id")).S_3Veri = A_ID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz
                Deger(Index_Bul(Deger, "a_yerid")).S_3Veri = A_ID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz

                Deger(Index_Bul(Deger, "a_ref_id")).S_3Veri = CariId ''kaynagı tekrar girildiginden asıl karşılığı bir olacak diye..
                Deger(Index_Bul(Deger, "a_kasa_id")).S_3Veri = KasaID ''kaynagı tekrar girildiginden asıl karşılığı bir olacak diye..
                VeriBeklien = Val(Deger(Index_Bul(Deger, "a_mebla")).S_3Veri)
                AD = ""
                DG = ""
                For I = 0 To RdNak.Columns.Count - 1
                    If AD = "" Then
                        AD = Deger(I).S_1Adi
                        DG = Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)
                    Else
                        AD = AD & ", " & Deger(I).S_1Adi
                        DG = DG & ", " & Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)

                    End If
                Next
                Xt = ""
                Xt = "INSERT INTO " & YNakTable & " ( "
                Xt = Xt & " " & AD
                Xt = Xt & " )"
                Xt = Xt & " Values ( "
                Xt = Xt & " " & DG
                Xt = Xt & " )"
                zet_Islem = SQL_KOS(HB_SQL, Xt, True)
                If zet_Islem = True Then
                    Me.Yeni_ID = A_ID
                    Me.zet_Sonuc = 0
                    Me.zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Hesap Guncellemesi alınacak.
                    FrmNo = B_SQL
                    FrmNo2 = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm
                    ' For Tur 30 the cari gets "B+" and the kasa gets "A+", the reverse of Tur 29.
                    ' Tur 115 updates only the kasa, with "A+".
                    If Tur = 30 Then
                        Call BG.cari_guncelle(CariId, VeriBeklien, "B+")
                    End If
                    Call BG.kasa_guncelle(KasaID, VeriBeklien, "A+")
                    B_SQL = FrmNo
                    KUL.tfrm = FrmNo2

                Else
                    Me.Yeni_ID = -1
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                    Return False
                End If

                'Burda karşı işlemler yapılacak değişiklikler..
                If Tur = 30 Then
                    ' Example: Tur 30 and Id 8 select the row with a_yertur 30, a_yerid 8 and
                    ' a_tur other than 30, which is then copied as the counter-entry.
                    Xt = "Select * "
                    Xt = Xt & "  From " & NakTable
                    Xt = Xt & "  Where a_yertur = " & Tur & " AND a_yerid = " & Id & " AND a_tur  <> " & Tur & ""
                    RdNak = SQL_TABLO(Me.KB_SQL, Xt, "tablo", False, False, False)
                    ' The counter-entry was found before anything was written, so this exit is
                    ' reached only if it was removed since.
                    If RdNak.Rows.Count = 0 Then
                        Me.Yeni_ID = -1
                        Me.zet_Islem = False
                        Me.zet_Sonuc = 2
                        Me.zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                        Me.zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                        Me.zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                        Return False
                    End If
                    eFrm = B_SQL
                    efrmNo = KUL.tper
                    B_SQL = HB_SQL
                    KUL.tper = KUL.yper
                    ' As in the Tur 29 path, the id comes from MAX_FIS_CH, keyed by the
                    ' counter-entry's own a_tur.
                    A_ID = TSAY.MAX_FIS_CH(NULN(RdNak, 0, "a_tur"), 1)
                    B_SQL = eFrm
                    KUL.tper = efrmNo

                    ReDim Deger(RdNak.Columns.Count - 1)
                    Call Temizle(Deger)
                    I = 0
                    For I = 0 To RdNak.Columns.Count - 1
                        Deger(I).S_1Adi = RdNak.Columns(I).ColumnName
                        Deger(I).S_2Tip = RdNak.Columns(I).DataType.Name
                        Deger(I).S_3Veri = NULA(RdNak, 0, RdNak.Columns(I).ColumnName)
                    Next
                    '-------- Yeni eklenen Tabloya göre kayıtlar ayarlanacak 

                    Deger(Index_Bul(Deger, "a_id")).S_3Veri = A_ID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz
                    ' a_yerid takes YAtlanID, the new a_id of the Tur 30 row inserted above.
                    Deger(Index_Bul(Deger, "a_yerid")).S_3Veri = YAtlanID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz 
                    Deger(Index_Bul(Deger, "a_ref_id")).S_3Veri = CariId ''kaynagı tekrar girildiginden asıl karşılığı bir olacak diye..
                    Deger(Index_Bul(Deger, "a_cari_id")).S_3Veri = CariId ''kaynagı tekrar girildiginden asıl karşılığı bir olacak diye..
                    VeriBeklien = Val(Deger(Index_Bul(Deger, "a_mebla")).S_3Veri)
                    AD = ""
                    DG = ""
                    For I = 0 To RdNak.Columns.Count - 1
                        If AD = "" Then
                            AD = Deger(I).S_1Adi
                            DG = Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)
                        Else
                            AD = AD & ", " & Deger(I).S_1Adi
                            DG = DG & ", " & Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)

                        End If
                    Next
                    Xt = ""
                    Xt = "INSERT INTO " & YNakTable & " ( "
                    Xt = Xt & " " & AD
                    Xt = Xt & " )"
                    Xt = Xt & " Values ( "
                    Xt = Xt & " " & DG
                    Xt = Xt & " )"
                    zet_Islem = SQL_KOS(HB_SQL, Xt, True)
                    If zet_Islem = True Then
                        Me.Yeni_ID = A_ID
                        Me.zet_Sonuc = 0
                        Me.zet_Bilgi = "Kayıt Başarı İle Eklendi."
                        Fisi_Yedekle = zet_Islem
                    Else
                        Me.Yeni_ID = -1
                        Me.zet_Sonuc = 2
                        Me.zet_Bilgi = "SQL ekleme işlemi başarısız."
                        Fisi_Yedekle = zet_Islem
                    End If
                End If
            End If
            ' Tur 72 writes three rows in turn: the main row, then its a_tur 29 row, then its
            ' a_tur 30 row. Each later step needs the main row's new id in YAtlanID.
            If Tur = 72 Then
                Xt = "Select * "
                Xt = Xt & "  From " & NakTable
                Xt = Xt & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                RdNak = SQL_TABLO(Me.KB_SQL, Xt, "tablo", False, False, False)
                If RdNak.Rows.Count = 0 Then
                    Me.Yeni_ID = -1
                    Me.zet_Islem = False
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If
                eFrm = B_SQL
                efrmNo = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                A_ID = TSAY.MAX_FIS_KASA(Tur, 1)
                YAtlanID = A_ID

                B_SQL = eFrm
                KUL.tper = efrmNo

                ReDim Deger(RdNak.Columns.Count - 1)
                Call Temizle(Deger)
                I = 0
                For I = 0 To RdNak.Columns.Count - 1
                    Deger(I).S_1Adi = RdNak.Columns(I).ColumnName
                    Deger(I).S_2Tip = RdNak.Columns(I).DataType.Name
                    Deger(I).S_3Veri = NULA(RdNak, 0, RdNak.Columns(I).ColumnName)
                Next
                '-------- Yeni eklenen Tabloya göre kayıtlar ayarlanacak 

                Deger(Index_Bul(Deger, "a_id")).S_3Veri = A_ID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz
                Deger(Index_Bul(Deger, "a_yerid")).S_3Veri = A_ID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz

                ' The main row keeps KasaID in a_kasa_id and gets KasaId2 in a_ref_id, so it
                ' points at both copied kasas.
                Deger(Index_Bul(Deger, "a_kasa_id")).S_3Veri = KasaID ''kaynagı tekrar girildiginden asıl karşılığı bir olacak diye..
                Deger(Index_Bul(Deger, "a_ref_id")).S_3Veri = KasaId2 ''virman kasası
                VeriBeklien = Val(Deger(Index_Bul(Deger, "a_mebla")).S_3Veri)
                AD = ""
                DG = ""
                For I = 0 To RdNak.Columns.Count - 1
                    If AD = "" Then
                        AD = Deger(I).S_1Adi
                        DG = Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)
                    Else
                        AD = AD & ", " & Deger(I).S_1Adi
                        DG = DG & ", " & Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)

                    End If
                Next
                Xt = ""
                Xt = "INSERT INTO " & YNakTable & " ( "
                Xt = Xt & " " & AD
                Xt = Xt & " )"
                Xt = Xt & " Values ( "
                Xt = Xt & " " & DG
                Xt = Xt & " )"
                ' The main Tur 72 row gets no balance call itself. The two rows that follow carry
                ' the balance changes.
                zet_Islem = SQL_KOS(HB_SQL, Xt, True)
                If zet_Islem = True Then
                    Me.Yeni_ID = A_ID
                    Me.zet_Sonuc = 0
                    Me.zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem
                Else
                    Me.Yeni_ID = -1
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                    Return False
                End If
                ' Unlike the Tur 29 and 30 paths, this looks for a_tur = 29 exactly. If that row
                ' is missing, the method returns with the main row already inserted.
                Xt = "Select * "
                Xt = Xt & "  From " & NakTable
                Xt = Xt & "  Where a_yertur = " & Tur & " AND a_yerid = " & Id & " AND a_tur  = " & 29 & ""
                RdNak = SQL_TABLO(Me.KB_SQL, Xt, "tablo", False, False, False)
                If RdNak.Rows.Count = 0 Then
                    Me.Yeni_ID = -1
                    Me.zet_Islem = False
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If
                eFrm = B_SQL
                efrmNo = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper
                ' This row's id comes from MAX_FIS_KASA with type 29 on the target, not from
                ' MAX_FIS_CH.
                A_ID = TSAY.MAX_FIS_KASA(29, 1)

                B_SQL = eFrm
                KUL.tper = efrmNo

                ReDim Deger(RdNak.Columns.Count - 1)
                Call Temizle(Deger)
                I = 0
                For I = 0 To RdNak.Columns.Count - 1
                    Deger(I).S_1Adi = RdNak.Columns(I).ColumnName
                    Deger(I).S_2Tip = RdNak.Columns(I).DataType.Name
                    Deger(I).S_3Veri = NULA(RdNak, 0, RdNak.Columns(I).ColumnName)
                Next
                '-------- Yeni eklenen Tabloya göre kayıtlar ayarlanacak 

                Deger(Index_Bul(Deger, "a_id")).S_3Veri = A_ID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz
                ' The a_tur 29 row is tied to the new main row through YAtlanID. Both its kasa
                ' columns take KasaId2.
                Deger(Index_Bul(Deger, "a_yerid")).S_3Veri = YAtlanID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz
                Deger(Index_Bul(Deger, "a_ref_id")).S_3Veri = KasaId2
                Deger(Index_Bul(Deger, "a_kasa_id")).S_3Veri = KasaId2
                VeriBeklien = Val(Deger(Index_Bul(Deger, "a_mebla")).S_3Veri)
                AD = ""
                DG = ""
                For I = 0 To RdNak.Columns.Count - 1
                    If AD = "" Then
                        AD = Deger(I).S_1Adi
                        DG = Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)
                    Else
                        AD = AD & ", " & Deger(I).S_1Adi
                        DG = DG & ", " & Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)

                    End If
                Next
                Xt = ""
                Xt = "INSERT INTO " & YNakTable & " ( "
                Xt = Xt & " " & AD
                Xt = Xt & " )"
                Xt = Xt & " Values ( "
                Xt = Xt & " " & DG
                Xt = Xt & " )"
                zet_Islem = SQL_KOS(HB_SQL, Xt, True)
                If zet_Islem = True Then
                    FrmNo = B_SQL
                    FrmNo2 = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm
                    ' The a_tur 29 row adds its amount to KasaId2 with "B+", on the target.
                    Call BG.kasa_guncelle(KasaId2, VeriBeklien, "B+")
                    B_SQL = FrmNo
                    KUL.tfrm = FrmNo2
                    Me.Yeni_ID = A_ID
                    Me.zet_Sonuc = 0
                    Me.zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem
                Else
                    Me.Yeni_ID = -1
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                    Return False
                End If
                ' The a_tur 30 row is read next with the same a_yertur and a_yerid filter. If it
                ' is missing, the method returns False with the first two rows already written.
                Xt = "Select * "
                Xt = Xt & "  From " & NakTable
                Xt = Xt & "  Where a_yertur = " & Tur & " AND a_yerid = " & Id & " AND a_tur  = " & 30 & ""
                RdNak = SQL_TABLO(Me.KB_SQL, Xt, "tablo", False, False, False)
                If RdNak.Rows.Count = 0 Then
                    Me.Yeni_ID = -1
                    Me.zet_Islem = False
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    Me.zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If
                ' The id for the a_tur 30 row comes from MAX_FIS_KASA with type 30, with the
                ' target switched in and then restored.
                eFrm = B_SQL
                efrmNo = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper
                A_ID = TSAY.MAX_FIS_KASA(30, 1)
                B_SQL = eFrm
                KUL.tper = efrmNo
                eFrm = B_SQL
                efrmNo = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper
                A_ID = TSAY.MAX_FIS_KASA(30, 1)
                B_SQL = eFrm
                KUL.tper = efrmNo

                ReDim Deger(RdNak.Columns.Count - 1)
                Call Temizle(Deger)
                I = 0
                For I = 0 To RdNak.Columns.Count - 1
                    Deger(I).S_1Adi = RdNak.Columns(I).ColumnName
                    Deger(I).S_2Tip = RdNak.Columns(I).DataType.Name
                    Deger(I).S_3Veri = NULA(RdNak, 0, RdNak.Columns(I).ColumnName)
                Next
                '-------- Yeni eklenen Tabloya göre kayıtlar ayarlanacak 

                Deger(Index_Bul(Deger, "a_id")).S_3Veri = A_ID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz
                Deger(Index_Bul(Deger, "a_yerid")).S_3Veri = YAtlanID 'id numarasını elde ettigimiz nakit hareketinin id sini veriyoruz
                ' The a_tur 30 row goes to KasaID, the kasa named by the main row's a_kasa_id.
                Deger(Index_Bul(Deger, "a_ref_id")).S_3Veri = KasaID ''işlemin yapıldıgı kasa olacak..
                Deger(Index_Bul(Deger, "a_kasa_id")).S_3Veri = KasaID
                VeriBeklien = Val(Deger(Index_Bul(Deger, "a_mebla")).S_3Veri)
                AD = ""
                DG = ""
                For I = 0 To RdNak.Columns.Count - 1
                    If AD = "" Then
                        AD = Deger(I).S_1Adi
                        DG = Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)
                    Else
                        AD = AD & ", " & Deger(I).S_1Adi
                        DG = DG & ", " & Tip_Don(Deger(I).S_3Veri, Deger(I).S_2Tip)

                    End If
                Next
                Xt = ""
                Xt = "INSERT INTO " & YNakTable & " ( "
                Xt = Xt & " " & AD
                Xt = Xt & " )"
                Xt = Xt & " Values ( "
                Xt = Xt & " " & DG
                Xt = Xt & " )"
                zet_Islem = SQL_KOS(HB_SQL, Xt, True)
                If zet_Islem = True Then
                    FrmNo = B_SQL
                    FrmNo2 = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm
                    ' The a_tur 30 row adds its amount to KasaID with "A+", which is the opposite
                    ' of the "B+" applied to KasaId2 above.
                    Call BG.kasa_guncelle(KasaID, VeriBeklien, "A+")
                    B_SQL = FrmNo
                    KUL.tfrm = FrmNo2
                    Me.Yeni_ID = A_ID
                    Me.zet_Sonuc = 0
                    Me.zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem
                Else
                    Me.Yeni_ID = -1
                    Me.zet_Sonuc = 2
                    Me.zet_Bilgi = "SQL ekleme işlemi başarısız."
                    ' On this last failure, no Return follows. The method ends with Fisi_Yedekle
                    ' False, and the earlier rows and balance updates of this Tur 72 copy remain.
                    Fisi_Yedekle = zet_Islem
                End If
            End If
            ' Reaching this line returns the result of the last insert above. The outcome of
            ' the inserts is also carried in zet_Islem, zet_Sonuc, zet_Bilgi and Yeni_ID, and each
            ' later insert overwrites what the earlier one left there.
            Return Fisi_Yedekle
        End Function
    End Class
End Class
