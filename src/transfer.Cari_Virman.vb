' Copies one virmas header row and its virdet lines from the tables prefixed by KUL.tper into the
' ones prefixed by KUL.yper on the KUL.Y_SQL connection. It reads the header by Tur and IDD and
' asks the user before copying a header whose a_bno already exists in the target. It then copies
' each line's account through Cari_Kopyala and stops before writing anything if any copy reports
' result 2. A new header id comes from MAX_FIS_VIR while the shared B_SQL and KUL.tfrm point at
' the target, and both are restored right after. The header and each line are then inserted, each
' line also getting a debit or credit entry through XCari_Hesap_Dekontlari, and the outcome is
' left in zet_Islem and zet_Bilgi.
Partial Public Class transfer
    Partial Public Class Cari_Virman

        Public Function X_Cari_Virman_Yedekle(IDD As Long, Tur As Long) As Boolean
            Dim sSQL As String = ""
            Dim tblXKAYNAK As New DataTable
            Dim tblXHEDEF As New DataTable
            Dim sTable_K As String = ""
            Dim sTable_H As String = ""
            Dim i As Integer = 0
            Dim XYedek_B_SQL As String = ""
            Dim XYedek_B_TEKLIF As String = ""
            Dim XYedek_T_PER As String = ""
            Dim XID As Long = 0
            Dim XX As Long = 0
            Dim sTableFields As String = ""
            Dim sValueFields As String = ""

            ' Both tables have the same name after their prefix; the source is read through the
            ' default SQL_TABLO overload, while target reads and writes pass KUL.Y_SQL explicitly.
            sTable_K = eyaz.eyazdll4.KUL.tper & "virmas"
            sTable_H = eyaz.eyazdll4.KUL.yper & "virmas"

            'KAYNAKTAKİ VERİYİ OKU
            sSQL = ""
            sSQL = "SELECT * "
            sSQL &= " FROM " & sTable_K
            sSQL &= " WHERE a_tur=" & Tur & " AND a_id=" & IDD
            ' No source row means the header is gone, so the method stops before touching the
            ' target.
            tblXKAYNAK = eyaz.eyazdll4.SQL_TABLO(sSQL, "T", False, False, False)

            If tblXKAYNAK.Rows.Count = 0 Then
                zet_Islem = False
                zet_Bilgi = "Yedeklenmek İstenilen Veri Bulunamadı."
                zet_Bilgi &= vbCrLf & " Başka Bir Kullanıcı Bu Kaydı Silmiş Olabilir."
                zet_Bilgi &= vbCrLf & " ID : " & IDD
                Return zet_Islem
            End If
            '*******************************************
            '*******************************************
            'HEDEFTEKİ VERİYİ OKU
            sSQL = ""
            sSQL = "SELECT * "
            sSQL &= " FROM " & sTable_H
            ' The target is matched by a_bno rather than by id, because the copied header gets a
            ' fresh a_id; quotes are doubled so the value stays inside the N'' literal.
            sSQL &= " WHERE a_bno = N'" & eyaz.eyazdll4.NULA(tblXKAYNAK, 0, "a_bno").Replace("'", "''") & "'"
            tblXHEDEF = eyaz.eyazdll4.SQL_TABLO(eyaz.eyazdll4.KUL.Y_SQL, sSQL, "T", False, False, False)
            If tblXHEDEF.Rows.Count <> 0 Then
                ' Answering no ends with zet_Islem False; any other answer goes on and inserts
                ' another header with the same a_bno.
                If eyaz.eyazdll4.MKUTU("Bu İşlem Zaten Var. Yinede Yedeklensin mi?", "HE", "Uyarı") = eyaz.eyazdll4.XL_Hayir Then
                    zet_Bilgi = "Kayıt Zaten Var.."
                    zet_Islem = False
                    Return zet_Islem
                End If
            End If
            '*******************************************
            '*******************************************
            'CARİ HAREKETLERİ OKU
            sSQL = ""
            ' The extra a_ycid column, 0 for every row, comes after all virdet columns and later
            ' holds the line's account id in the target; the line insert below relies on it being
            ' the last column.
            sSQL = "SELECT * , 0 as a_ycid"
            sSQL &= " FROM " & eyaz.eyazdll4.KUL.tper & "virdet"
            sSQL &= " WHERE a_tur=" & Tur & " AND a_id=" & IDD
            tblXHEDEF = eyaz.eyazdll4.SQL_TABLO(sSQL, "T", False, False, False)
            zet_Bilgi = ""
            ' Every line's account is copied before any voucher row is inserted, so a failed
            ' account copy leaves the target virmas and virdet tables unchanged.
            For i = 0 To tblXHEDEF.Rows.Count - 1
                Dim XCAR As New transfer.Cari_Kopyala
                XCAR.KB_SQL = eyaz.eyazdll4.B_SQL
                XCAR.HB_SQL = eyaz.eyazdll4.KUL.Y_SQL
                XCAR.Init()
                XCAR.Kopyala_Cari(eyaz.eyazdll4.NULN(tblXHEDEF, i, "a_kod"))
                ' Any result other than 2 is accepted, and Yeni_ID becomes the line's target
                ' account.
                If XCAR.zet_Sonuc <> 2 Then
                    tblXHEDEF.Rows(i)("a_ycid") = XCAR.Yeni_ID
                Else
                    ' A failed row gets this marker, but zet_Bilgi then becomes non-empty, so the
                    ' method returns below before any row carrying it is inserted; only the last
                    ' failure's message is kept, since zet_Bilgi is assigned rather than appended.
                    tblXHEDEF.Rows(i)("a_ycid") = -1453
                    zet_Bilgi = " Cari ID = " & eyaz.eyazdll4.NULN(tblXHEDEF, i, "a_kod") & XCAR.zet_Bilgi
                End If
            Next
            If zet_Bilgi <> "" Then
                zet_Islem = False
                Return zet_Islem
            End If

            ' The shared B_SQL and KUL.tfrm point at the target only around MAX_FIS_VIR, so the
            ' new id is computed with target settings; they are restored at once so later
            ' default-connection reads still reach the source.
            XYedek_B_SQL = eyaz.eyazdll4.B_SQL
            XYedek_B_TEKLIF = eyaz.eyazdll4.KUL.tfrm
            eyaz.eyazdll4.B_SQL = eyaz.eyazdll4.KUL.Y_SQL
            eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
            XID = eyaz.eyazdll4.TSAY.MAX_FIS_VIR(Tur, 1)
            eyaz.eyazdll4.B_SQL = XYedek_B_SQL
            eyaz.eyazdll4.KUL.tfrm = XYedek_B_TEKLIF


            'VİRMASI EKLE
            '************************************
            Dim t2() As Bilgi_Deger
            ReDim t2(tblXKAYNAK.Columns.Count - 1)
            Temizle(t2)
            For i = 0 To tblXKAYNAK.Columns.Count - 1
                t2(i).S_1Adi = tblXKAYNAK.Columns(i).ColumnName
                t2(i).S_2Tip = tblXKAYNAK.Columns(i).DataType.Name
                t2(i).S_3Veri = eyaz.eyazdll4.NULA(tblXKAYNAK, 0, tblXKAYNAK.Columns(i).ColumnName)
            Next
            ' The copied header keeps every source column value except a_id, which becomes XID.
            t2(Index_Bul(t2, "a_id")).S_3Veri = XID

            For i = 0 To tblXKAYNAK.Columns.Count - 1
                If sTableFields = "" Then
                    sTableFields = t2(i).S_1Adi
                    sValueFields = Tip_Don(t2(i).S_3Veri, t2(i).S_2Tip)
                Else
                    sTableFields &= ", " & t2(i).S_1Adi
                    sValueFields &= ", " & Tip_Don(t2(i).S_3Veri, t2(i).S_2Tip)
                End If
            Next

            sSQL = ""
            sSQL = "INSERT INTO " & sTable_H & " ( "
            sSQL &= " " & sTableFields
            sSQL &= " )"
            sSQL &= " Values ( "
            sSQL &= " " & sValueFields
            sSQL &= " )"
            ' If the header insert fails, no lines are written and the method returns False.
            If eyaz.eyazdll4.SQL_KOS(eyaz.eyazdll4.KUL.Y_SQL, sSQL, True) = True Then
                For XX = 0 To tblXHEDEF.Rows.Count - 1
                    Dim t3() As Bilgi_Deger
                    ' The array has one slot fewer than the columns because a_ycid is skipped;
                    ' since a_ycid is last, the indices 0 to Count-2 match the remaining columns
                    ' one for one.
                    ReDim t3(tblXHEDEF.Columns.Count - 2)
                    Temizle(t3)
                    For i = 0 To tblXHEDEF.Columns.Count - 1
                        If tblXHEDEF.Columns(i).ColumnName = "a_ycid" Then
                            'KAYIT
                        Else
                            t3(i).S_1Adi = tblXHEDEF.Columns(i).ColumnName
                            t3(i).S_2Tip = tblXHEDEF.Columns(i).DataType.Name
                            t3(i).S_3Veri = eyaz.eyazdll4.NULA(tblXHEDEF, XX, tblXHEDEF.Columns(i).ColumnName)
                        End If
                    Next
                    t3(Index_Bul(t3, "a_id")).S_3Veri = XID
                    ' a_id links the line to the new header, and a_kod is replaced by the target
                    ' account id taken from a_ycid.
                    t3(Index_Bul(t3, "a_kod")).S_3Veri = eyaz.eyazdll4.NULN(tblXHEDEF, XX, "a_ycid")
                    sTableFields = ""
                    sValueFields = ""
                    For i = 0 To tblXHEDEF.Columns.Count - 2
                        If sTableFields = "" Then
                            sTableFields = t3(i).S_1Adi
                            sValueFields = Tip_Don(t3(i).S_3Veri, t3(i).S_2Tip)
                        Else
                            sTableFields &= ", " & t3(i).S_1Adi
                            sValueFields &= ", " & Tip_Don(t3(i).S_3Veri, t3(i).S_2Tip)
                        End If
                    Next

                    sSQL = ""
                    sSQL = "INSERT INTO " & eyaz.eyazdll4.KUL.yper & "virdet ( "
                    sSQL &= " " & sTableFields
                    sSQL &= " )"
                    sSQL &= " Values ( "
                    sSQL &= " " & sValueFields
                    sSQL &= " )"
                    ' Each line gets its account entry right after its insert; if a later line
                    ' fails, earlier lines and their entries stay written and the method returns
                    ' False.
                    If eyaz.eyazdll4.SQL_KOS(eyaz.eyazdll4.KUL.Y_SQL, sSQL, True) Then
                        XYedek_B_SQL = eyaz.eyazdll4.B_SQL
                        XYedek_B_TEKLIF = eyaz.eyazdll4.KUL.tfrm
                        XYedek_T_PER = eyaz.eyazdll4.KUL.tper
                        ' For the entry, B_SQL, tfrm and tper all point at the target, and all
                        ' three are restored after Dekont_Ekle.
                        eyaz.eyazdll4.B_SQL = eyaz.eyazdll4.KUL.Y_SQL
                        eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
                        eyaz.eyazdll4.KUL.tper = eyaz.eyazdll4.KUL.yper
                        Dim XCAR As New eyaz.XCari.XCari_Hesap_Dekontlari
                        XCAR.V01_Cari_Id = eyaz.eyazdll4.NULN(tblXHEDEF, XX, "a_ycid")
                        XCAR.V02_IslemNosu = ""
                        XCAR.V03_BelgeNosu = ""
                        XCAR.V04_RefId = 0
                        XCAR.V05_Tarihi = eyaz.eyazdll4.NULA(tblXHEDEF, XX, "a_tarih")
                        XCAR.V08_IslemYeri = "CARI-VİRMAN"
                        XCAR.V09_YerTur = Tur
                        XCAR.V10_YerId = XID
                        XCAR.V11_Dovid = 0
                        XCAR.V12_Dovkur = 1
                        XCAR.V14_MasMer = 0
                        XCAR.V14_MasYer = 0
                        XCAR.V15_SubeId = 0
                        XCAR.V16_VadeTarihi = eyaz.eyazdll4.NULA(tblXHEDEF, XX, "a_vtar")
                        ' Example: a_borc 0 and a_alacak 150 take the credit branch with Tutar 150
                        ' and type 23; a nonzero a_borc takes the debit branch even if a_alacak is
                        ' also set. Dovtut and Tutar get the same amount, matching Dovid 0 and
                        ' rate 1.
                        If eyaz.eyazdll4.NULD(tblXHEDEF, XX, "a_borc") <> 0.0 Then
                            XCAR.V13_Dovtut = eyaz.eyazdll4.NULD(tblXHEDEF, XX, "a_borc")
                            XCAR.V07_Tutar = eyaz.eyazdll4.NULD(tblXHEDEF, XX, "a_borc")
                            XCAR.V06_Aciklama = "Virman Borç Dekontu"
                            XCAR.Dekont_Ekle(24)
                        Else
                            XCAR.V13_Dovtut = eyaz.eyazdll4.NULD(tblXHEDEF, XX, "a_alacak")
                            XCAR.V07_Tutar = eyaz.eyazdll4.NULD(tblXHEDEF, XX, "a_alacak")
                            XCAR.V06_Aciklama = "Virman Alacak Dekontu"
                            XCAR.Dekont_Ekle(23)
                        End If

                        eyaz.eyazdll4.B_SQL = XYedek_B_SQL
                        eyaz.eyazdll4.KUL.tfrm = XYedek_B_TEKLIF
                        eyaz.eyazdll4.KUL.tper = XYedek_T_PER
                    Else
                        zet_Islem = False
                        zet_Bilgi = "İstenilen Fiş Satırı Eklenemedi"
                        Return zet_Islem
                    End If
                Next
            Else
                zet_Islem = False
                zet_Bilgi = "İstenilen Fişi Eklenemedi"
                Return zet_Islem
            End If

            zet_Islem = True
            zet_Bilgi = "Kayıt Başarı İle Yedeklendi"
            Return zet_Islem
        End Function


    End Class
End Class
