' Keeps customer installment plans and loyalty points in step with invoices, collects SQL errors
' posted to a shared record, and replaces the helper library from a download. The installment
' routines read the caritaksit header of a document, append one line to its takdet plan, then
' rewrite the header's total, count and per-installment amount. PUAN_DUZELT turns detail rows into
' a point figure, PUAN_KAYIT writes or removes the matching puancari row, and both PUAN_BUL
' overloads net a customer's puancari rows by a_tip. SQL_Hatalarini_Yakala loops forever over the
' shared X_SQL_HATASI and SQL_RC, so it needs a thread of its own.
Imports eyaz.eyazdll4.KUL
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.TTAR
Imports DevExpress.XtraPrinting
Imports eyaz.eyazdll4.GRID

Partial Module genel


    ''' <summary>
    ''' Replaces eyazdll4.dll next to the executable with the copy in a downloaded archive. The
    ''' final message asks the user to restart so that the new library gets loaded.
    ''' </summary>
    Public Sub DLL_Download()

        '------------------------------------------------
        Cursor.Current = Cursors.WaitCursor
        Dim YOL As String = ""
        ' Every path below is built by plain concatenation, so this folder is expected to end with
        ' its separator.
        YOL = X_EXE_Yolu()
        '------------------------------------------------
        Try
            ' Leftovers of an earlier run are removed first; a missing file throws, and the empty
            ' Catch blocks ignore that.
            Kill(YOL & "eyazdll4.rar")
        Catch ex As Exception
        End Try
        '------------------------------------------------
        Try
            Kill(YOL & "eyazdll4.tmp")
        Catch ex As Exception
        End Try
        '------------------------------------------------
        Dim Internet As Net.WebClient
        ' The archive is fetched to the folder the old one was just deleted from.
        Internet = New Net.WebClient
        Try
            Internet.DownloadFile("https://updates.example/dosyalar/eyazdll4.rar", YOL & "eyazdll4.rar")
        Catch ex As Net.WebException
            ' A network failure shows the message and ends the method before the current library
            ' is renamed.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        '------------------------------------------------
        Rename(YOL & "eyazdll4.dll", YOL & "eyazdll4.tmp")
        '------------------------------------------------
        Try
            ' The current library was renamed to .tmp just above, so the extracted copy can be
            ' written under the original name. Process.Start returns without waiting, so the
            ' extraction may still be running when the closing message appears.
            Process.Start("winrar.exe", " x """ & YOL & "eyazdll4.rar"" """ & YOL & """")
        Catch ex As Exception
            MsgBox("HATA : " & ex.Message)
            Exit Sub
        End Try
        '------------------------------------------------
        Cursor.Current = Cursors.Default
        '------------------------------------------------
        MessageBox.Show("Dll İnternetten İndirildi. Programı Yeniden Çalıştırınız.", "eyazdll4.dll Güncellemesi")
        '------------------------------------------------
    End Sub


    ''' <summary>
    ''' Copies each new error posted in the shared X_SQL_HATASI record into SQL_RC, checking every
    ''' 100 ms. The Do loop has no exit, so the call never returns and must run on a thread of its
    ''' own.
    ''' </summary>
    Public Sub SQL_Hatalarini_Yakala()
        '--------------------------------------------------------
        Do
            '--------------------------------------------------------
            If SQL_RC.Count > 4096 Then
                '--------------------------------------------------------
                SQL_RC.Clear()
                '--------------------------------------------------------
            End If
            '--------------------------------------------------------
            Dim NEW_SQL_HATA As New SQL_Hatalari
            ' SQL_RC is emptied once it holds more than 4096 entries, which caps its growth. A
            ' fresh SQL_Hatalari is built on every pass and reset before the fields are copied in.
            NEW_SQL_HATA.Temizle()
            '--------------------------------------------------------
            NEW_SQL_HATA.Hata_Id = X_SQL_HATASI.Hata_Id
            NEW_SQL_HATA.Hata_Kodu = X_SQL_HATASI.Hata_Kodu
            NEW_SQL_HATA.Hata_Metni = X_SQL_HATASI.Hata_Metni
            NEW_SQL_HATA.Hata_SQL_Baglantisi = X_SQL_HATASI.Hata_SQL_Baglantisi
            NEW_SQL_HATA.Hata_SQL_Cumlesi = X_SQL_HATASI.Hata_SQL_Cumlesi
            NEW_SQL_HATA.Hata_SQL_Hata_SYNC = X_SQL_HATASI.Hata_SQL_Hata_SYNC
            ' With tracing on, the connection text becomes "Trc", which also makes the non-empty
            ' check pass whenever a SYNC value is present.
            If SQL_Tracert Then
                NEW_SQL_HATA.Hata_SQL_Baglantisi = "Trc"
            End If
            '--------------------------------------------------------
            If NEW_SQL_HATA.Hata_SQL_Hata_SYNC <> "" And NEW_SQL_HATA.Hata_SQL_Baglantisi <> "" Then
                '--------------------------------------------------------
                If SQL_RC.Count = 0 Then
                    '--------------------------------------------------------
                    SQL_RC.Add(NEW_SQL_HATA)
                    '--------------------------------------------------------
                    X_SQL_HATASI.Temizle()
                    '--------------------------------------------------------
                Else
                    '--------------------------------------------------------
                    If NEW_SQL_HATA.Hata_SQL_Hata_SYNC <> SQL_RC(SQL_RC.Count - 1).Hata_SQL_Hata_SYNC Then
                        '--------------------------------------------------------
                        SQL_RC.Add(NEW_SQL_HATA)
                        '--------------------------------------------------------
                        X_SQL_HATASI.Temizle()
                        '--------------------------------------------------------
                    End If
                    '--------------------------------------------------------
                End If
                '--------------------------------------------------------
            End If
            '--------------------------------------------------------
            System.Threading.Thread.Sleep(100)
            '--------------------------------------------------------
        Loop
        '--------------------------------------------------------
    End Sub

    '--------------------------------------------------------
    Public Sub Taksit_Ters_Tutar_Ekle(TUR As Int64,
                                      ID As Int64,
                                      CID As Int64,
                                      TUTAR As Double,
                                      ISTAR As String)
        '--------------------------------------------------------------------

        Dim SQL As String = ""
        ' Appends one takdet line carrying the whole TUTAR to the plan of document TUR/ID and
        ' rewrites the caritaksit header of customer CID to match. Nothing is written when the
        ' customer has no installment header for that document.
        Dim TAKSIT_TABLO As New DataTable
        Dim TAKSIT_PLAN_TABLO As New DataTable
        Dim TUTAR_CALC As Double = 0
        Dim SIRA As Int64 = 0
        Dim TAKSIT_SAY As Int64 = 0
        Dim DOVID As Int64 = 0
        Dim KURU As Int64 = 0

        '--------------------------------------------------------
        SQL = ""
        SQL = "SELECT   a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut"
        SQL = SQL & " FROM " & KUL.tfrm & "caritaksit"
        SQL = SQL & " WHERE (a_cari_id = " & CID & ") AND (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
        '--------------------------------------------------------
        TAKSIT_TABLO = SQL_TABLO(SQL, "T", False, False, False)
        '--------------------------------------------------------

        If TAKSIT_TABLO.Rows.Count = 0 Then Exit Sub

        TUTAR_CALC = TUTAR

        '--------------------------------------------
        SQL = "SELECT a_tur, a_id, a_sira, a_cari, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu,"
        SQL = SQL & " a_otarih, a_odenen, a_odetur, a_kalan, a_ack, a_fisno, a_vadefark, a_sube_id"
        SQL = SQL & " FROM " & KUL.tper & "takdet"
        SQL = SQL & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
        ' Descending order puts the highest a_sira in row 0, which the new line's a_sira is built
        ' from.
        SQL = SQL & " ORDER BY a_sira DESC"
        '--------------------------------------------
        TAKSIT_PLAN_TABLO = SQL_TABLO(SQL, "T", False, False, False)
        '--------------------------------------------

        SIRA = NULN(TAKSIT_PLAN_TABLO, 0, "a_sira") + 1
        ' The count is taken before the new line is inserted, so it holds only existing plan
        ' lines; with none it is 1, which keeps the division below from dividing by zero.
        If TAKSIT_PLAN_TABLO.Rows.Count <> 0 Then
            TAKSIT_SAY = TAKSIT_PLAN_TABLO.Rows.Count
        Else
            TAKSIT_SAY = 1
        End If

        SIRA += 1

        ' The new line uses the document's own TUR and ID, so it joins the plan the header
        ' describes.
        SQL = "INSERT INTO  " & KUL.tper & "takdet "
        SQL = SQL & " ( "
        SQL = SQL & " a_tur, a_id, a_sira, a_cari, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu, "
        SQL = SQL & " a_otarih, a_odenen, a_odetur, a_kalan, a_ack, a_fisno, a_vadefark, a_sube_id"
        SQL = SQL & " )"
        SQL = SQL & " VALUES "
        SQL = SQL & " ( "
        SQL = SQL & " " & TUR & ", "
        SQL = SQL & " " & ID & ", "
        SQL = SQL & " " & SIRA & ", "
        SQL = SQL & " " & CID & ", "
        ' ISTAR goes through TR2UK and is written to a_tbtarih, a_ttarih and a_otarih alike.
        SQL = SQL & " N'" & Replace(TR2UK(ISTAR), "'", "''") & "', "
        ' TUTAR fills a_tutar, a_borcu and a_kalan; with a_odenen at 0 the whole amount stays open
        ' in a_kalan.
        SQL = SQL & " " & TUTAR_CALC & ", "
        SQL = SQL & " " & 0 & ", "
        SQL = SQL & " " & 0 & ", "
        SQL = SQL & " N'" & Replace(TR2UK(ISTAR), "'", "''") & "', "
        SQL = SQL & " " & TUTAR_CALC & ", "
        SQL = SQL & " N'" & Replace(TR2UK(ISTAR), "'", "''") & "', "
        SQL = SQL & " " & 0 & ", "
        SQL = SQL & " N'" & "', "
        SQL = SQL & " " & TUTAR_CALC & ", "
        SQL = SQL & " N'" & "Ters Hareket Yansıtma" & "', "
        SQL = SQL & " " & 0 & ", "
        SQL = SQL & " " & 0 & ", "
        ' a_sube_id is left NULL.
        SQL = SQL & " NULL "
        SQL = SQL & " ) "
        '---------------------------------------------
        SQL_KOS(SQL, False)


        SQL = ""
        '--------------------------------------------
        SQL = "UPDATE " & KUL.tfrm & "caritaksit "
        SQL = SQL & " SET "
        ' The header date moves to ISTAR as well.
        SQL = SQL & " a_tarih  = N'" & Replace(TR2UK(ISTAR), "'", "''") & "', "
        ' The header total becomes TUTAR itself and a_taktut the even share: TUTAR 900 over 3
        ' existing lines gives 300 per installment.
        SQL = SQL & " a_tutar  = " & TUTAR & ", "
        SQL = SQL & " a_taksay = " & TAKSIT_SAY & ", "
        SQL = SQL & " a_taktut = " & TUTAR / TAKSIT_SAY & " "
        SQL = SQL & " WHERE "
        SQL = SQL & " a_cari_id = " & CID & " "
        SQL = SQL & " and a_tur = " & TUR & " "
        SQL = SQL & " and  a_id = " & ID & " "
        SQL_KOS(SQL, False)

    End Sub

    ''' <summary>
    ''' Brings the caritaksit total of document TUR/ID to TUTAR, posting the difference as a plan
    ''' line under a separate per-customer type and telling the user about it. Nothing is written
    ''' when there is no header or when the amount is unchanged.
    ''' </summary>
    Public Sub Taksit_Tutar_Kontrol(TUR As Int64,
                                   ID As Int64,
                                   CID As Int64,
                                   TUTAR As Double,
                                   ISTAR As String)
        '--------------------------------------------------------------------

        Dim SQL As String = ""
        Dim TAKSIT_TABLO As New DataTable
        Dim TAKSIT_PLAN_TABLO As New DataTable
        Dim TAKSIT_TUT_FARK As Double = 0
        Dim SIRA As Int64 = 0
        Dim TAKSIT_SAY As Int64 = 0
        Dim DOVID As Int64 = 0
        Dim KURU As Int64 = 0

        ' For types 12 and 13 the amount is negated before it is compared, so 500 is matched
        ' against a stored -500.
        If TUR = 13 Or TUR = 12 Then
            TUTAR = TUTAR * -1
        End If


        '--------------------------------------------------------
        SQL = ""
        SQL = "SELECT   a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut"
        SQL = SQL & " FROM " & KUL.tfrm & "caritaksit"
        SQL = SQL & " WHERE (a_cari_id = " & CID & ") AND (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
        '--------------------------------------------------------
        TAKSIT_TABLO = SQL_TABLO(SQL, "T", False, False, False)
        '--------------------------------------------------------

        If TAKSIT_TABLO.Rows.Count = 0 Then Exit Sub

        ' An exact Double comparison; any difference, however small, leads on to a new line.
        If TUTAR = NULD(TAKSIT_TABLO, 0, "a_tutar") Then
            Exit Sub
        End If

        ' Worked example: stored 1000 and new 1200 give a difference of 200; new 800 gives -200.
        TAKSIT_TUT_FARK = TUTAR - NULD(TAKSIT_TABLO, 0, "a_tutar")

        '--------------------------------------------
        SQL = "SELECT a_tur, a_id, a_sira, a_cari, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu,"
        SQL = SQL & " a_otarih, a_odenen, a_odetur, a_kalan, a_ack, a_fisno, a_vadefark, a_sube_id"
        SQL = SQL & " FROM " & KUL.tper & "takdet"
        SQL = SQL & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
        SQL = SQL & " ORDER BY a_sira DESC"
        '--------------------------------------------
        TAKSIT_PLAN_TABLO = SQL_TABLO(SQL, "T", False, False, False)
        '--------------------------------------------

        SIRA = NULN(TAKSIT_PLAN_TABLO, 0, "a_sira") + 1
        If TAKSIT_PLAN_TABLO.Rows.Count <> 0 Then
            TAKSIT_SAY = TAKSIT_PLAN_TABLO.Rows.Count
        Else
            TAKSIT_SAY = 1
        End If

        ' The difference line is not filed under TUR/ID but under type 1000000 + CID, for example
        ' 1000042 for customer 42, with a_id one above the largest a_id of that type, so each
        ' posted difference opens its own plan id.
        Dim YENI_TUR As Int64 = 1000000 + CID
        Dim YENI_ID As Int64 = 0

        SQL = ""
        SQL = "SELECT MAX(a_id) AS EB"
        SQL = SQL & " FROM " & KUL.tper & "takdet"
        SQL = SQL & " WHERE(a_tur = " & YENI_TUR & ")"

        TAKSIT_TABLO = SQL_TABLO(SQL, "T", False, False, False)

        YENI_ID = NULN(TAKSIT_TABLO, 0, "EB") + 1

        SIRA += 1

        SQL = "INSERT INTO  " & KUL.tper & "takdet "
        SQL = SQL & " ( "
        SQL = SQL & " a_tur, a_id, a_sira, a_cari, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu, "
        SQL = SQL & " a_otarih, a_odenen, a_odetur, a_kalan, a_ack, a_fisno, a_vadefark, a_sube_id"
        SQL = SQL & " )"
        SQL = SQL & " VALUES "
        SQL = SQL & " ( "
        SQL = SQL & " " & YENI_TUR & ", "
        SQL = SQL & " " & YENI_ID & ", "
        SQL = SQL & " " & SIRA & ", "
        SQL = SQL & " " & CID & ", "
        SQL = SQL & " N'" & Replace(TR2UK(ISTAR), "'", "''") & "', "
        ' The signed difference, not the new total, fills a_tutar, a_borcu and a_kalan of this
        ' line.
        SQL = SQL & " " & TAKSIT_TUT_FARK & ", "
        SQL = SQL & " " & 0 & ", "
        SQL = SQL & " " & 0 & ", "
        SQL = SQL & " N'" & Replace(TR2UK(ISTAR), "'", "''") & "', "
        SQL = SQL & " " & TAKSIT_TUT_FARK & ", "
        SQL = SQL & " N'" & Replace(TR2UK(ISTAR), "'", "''") & "', "
        SQL = SQL & " " & 0 & ", "
        SQL = SQL & " N'" & "', "
        SQL = SQL & " " & TAKSIT_TUT_FARK & ", "
        SQL = SQL & " N'" & "TAKSİT FARKI" & "', "
        SQL = SQL & " " & 0 & ", "
        SQL = SQL & " " & 0 & ", "
        SQL = SQL & " NULL "
        SQL = SQL & " ) "
        '---------------------------------------------
        SQL_KOS(SQL, False)
        '---------------------------------------------
        MKUTU("Cari Hesap Taksit Planına " & TAKSIT_TUT_FARK & " tutarında Taksit Farkı Yansıtıldı.", "T", "Bilgi")
        '---------------------------------------------

        SQL = ""
        '--------------------------------------------
        SQL = "UPDATE " & KUL.tfrm & "caritaksit "
        SQL = SQL & " SET "
        SQL = SQL & " a_tarih  = N'" & Replace(TR2UK(ISTAR), "'", "''") & "', "
        ' The header takes the full new TUTAR (negated for types 12 and 13), while a_taksay counts
        ' only the document's own plan lines, not the difference line filed under the other type.
        ' For example, 1200 over 4 lines gives a_taktut 300.
        SQL = SQL & " a_tutar  = " & TUTAR & ", "
        SQL = SQL & " a_taksay = " & TAKSIT_SAY & ", "
        SQL = SQL & " a_taktut = " & TUTAR / TAKSIT_SAY & " "
        SQL = SQL & " WHERE "
        SQL = SQL & " a_cari_id = " & CID & " "
        SQL = SQL & " and a_tur = " & TUR & " "
        SQL = SQL & " and  a_id = " & ID & " "
        SQL_KOS(SQL, False)

    End Sub

    ''' <summary>
    ''' Point balance of customer CID: earned points (a_tip 1) minus spent (a_tip 2) and forfeited
    ''' (a_tip 3) points. Worked example: 500 earned, 120 spent and 30 forfeited leave 350.
    ''' </summary>
    Public Function PUAN_BUL(CID As Int64) As Double
        '-------------------------------------------------------------------

        Dim QSR As String = ""
        Dim kpuan As Double = 0
        Dim hpuan As Double = 0
        Dim bpuan As Double = 0
        Dim TABLO As New DataTable
        '----------------------------------------------------------
        'KAZANILAN PUAN BULMA
        '----------------------------------------------------------
        QSR = ""
        QSR = QSR & " SELECT SUM(a_kpuan) AS kpuan"
        QSR = QSR & " FROM " & KUL.tfrm & "puancari"
        QSR = QSR & " WHERE (a_cid = " & CID & ") AND (a_tip = 1)"
        ' SUM without GROUP BY returns a single row, so row 0 is read even when the customer has
        ' no rows of this type.
        TABLO = SQL_TABLO(QSR, "T", False, False, False)
        '-----------------------------------------------------
        If TABLO.Rows.Count > 0 Then
            '-----------------------------------------------------
            kpuan = NULD(TABLO, 0, "kpuan")
            '-----------------------------------------------------
        Else
            '-----------------------------------------------------
            kpuan = 0
            '-----------------------------------------------------
        End If
        '----------------------------------------------------------
        'HARCANAN PUAN BULMA
        '----------------------------------------------------------
        QSR = ""
        QSR = QSR & " SELECT SUM(a_hpuan) AS hpuan"
        QSR = QSR & " FROM " & KUL.tfrm & "puancari"
        QSR = QSR & " WHERE (a_cid = " & CID & ") AND (a_tip = 2)"
        TABLO = SQL_TABLO(QSR, "T", False, False, False)
        '-----------------------------------------------------
        If TABLO.Rows.Count > 0 Then
            '-----------------------------------------------------
            hpuan = NULD(TABLO, 0, "hpuan")
            '-----------------------------------------------------
        Else
            '-----------------------------------------------------
            hpuan = 0
            '-----------------------------------------------------
        End If
        '----------------------------------------------------------
        'BOZULAN PUAN BULMA
        '----------------------------------------------------------
        QSR = ""
        ' Forfeited points are summed from a_kpuan, the same column as earned points, not from
        ' a_hpuan.
        QSR = QSR & " SELECT SUM(a_kpuan) AS kpuan"
        QSR = QSR & " FROM " & KUL.tfrm & "puancari"
        QSR = QSR & " WHERE (a_cid = " & CID & ") AND (a_tip = 3)"
        TABLO = SQL_TABLO(QSR, "T", False, False, False)
        '-----------------------------------------------------
        If TABLO.Rows.Count > 0 Then
            '-----------------------------------------------------
            bpuan = NULD(TABLO, 0, "kpuan")
            '-----------------------------------------------------
        Else
            '-----------------------------------------------------
            bpuan = 0
            '-----------------------------------------------------
        End If
        '----------------------------------------------------------
        PUAN_BUL = kpuan - (hpuan + bpuan)

        '----------------------------------------------------------

    End Function

    ''' <summary>
    ''' Same balance, but the points earned by invoice FATTUR/FATID are taken out of the earned
    ''' total first. Worked example: 500 earned, 40 of them from this invoice, 120 spent and 30
    ''' forfeited give 460 - 150 = 310.
    ''' </summary>
    Public Function PUAN_BUL(CID As Int64, FATTUR As Int32, FATID As Int64) As Double
        '-------------------------------------------------------------------

        Dim QSR As String = ""
        Dim kpuan As Double = 0
        Dim hpuan As Double = 0
        Dim bpuan As Double = 0
        Dim TABLO As New DataTable
        '----------------------------------------------------------
        'KAZANILAN PUAN BULMA
        '----------------------------------------------------------
        QSR = ""
        QSR = QSR & " SELECT SUM(a_kpuan) AS kpuan"
        QSR = QSR & " FROM " & KUL.tfrm & "puancari"
        QSR = QSR & " WHERE (a_cid = " & CID & ") AND (a_tip = 1)"
        TABLO = SQL_TABLO(QSR, "T", False, False, False)
        '-----------------------------------------------------
        If TABLO.Rows.Count > 0 Then
            '-----------------------------------------------------
            kpuan = NULD(TABLO, 0, "kpuan")
            '-----------------------------------------------------
        Else
            '-----------------------------------------------------
            kpuan = 0
            '-----------------------------------------------------
        End If

        ' Repeats the earned-points sum restricted to the one invoice; its result is subtracted
        ' from kpuan rather than assigned.
        QSR = ""
        QSR = QSR & " SELECT SUM(a_kpuan) AS kpuan"
        QSR = QSR & " FROM " & KUL.tfrm & "puancari"
        QSR = QSR & " WHERE (a_cid = " & CID & ") AND (a_tip = 1)"
        QSR = QSR & " AND ( a_fatid = " & FATID & " AND a_fattur =" & FATTUR & ") "
        TABLO = SQL_TABLO(QSR, "T", False, False, False)
        '-----------------------------------------------------
        If TABLO.Rows.Count > 0 Then
            '-----------------------------------------------------
            kpuan -= NULD(TABLO, 0, "kpuan")
            '-----------------------------------------------------
        End If

        '----------------------------------------------------------
        'HARCANAN PUAN BULMA
        '----------------------------------------------------------
        QSR = ""
        QSR = QSR & " SELECT SUM(a_hpuan) AS hpuan"
        QSR = QSR & " FROM " & KUL.tfrm & "puancari"
        QSR = QSR & " WHERE (a_cid = " & CID & ") AND (a_tip = 2)"
        TABLO = SQL_TABLO(QSR, "T", False, False, False)
        '-----------------------------------------------------
        If TABLO.Rows.Count > 0 Then
            '-----------------------------------------------------
            hpuan = NULD(TABLO, 0, "hpuan")
            '-----------------------------------------------------
        Else
            '-----------------------------------------------------
            hpuan = 0
            '-----------------------------------------------------
        End If
        '----------------------------------------------------------
        'BOZULAN PUAN BULMA
        '----------------------------------------------------------
        QSR = ""
        QSR = QSR & " SELECT SUM(a_kpuan) AS kpuan"
        QSR = QSR & " FROM " & KUL.tfrm & "puancari"
        QSR = QSR & " WHERE (a_cid = " & CID & ") AND (a_tip = 3)"
        TABLO = SQL_TABLO(QSR, "T", False, False, False)
        '-----------------------------------------------------
        If TABLO.Rows.Count > 0 Then
            '-----------------------------------------------------
            bpuan = NULD(TABLO, 0, "kpuan")
            '-----------------------------------------------------
        Else
            '-----------------------------------------------------
            bpuan = 0
            '-----------------------------------------------------
        End If
        '----------------------------------------------------------
        PUAN_BUL = kpuan - (hpuan + bpuan)

        '----------------------------------------------------------

    End Function


    ''' <summary>
    ''' Adds up the points for the rows of tablo, which must carry a stock id in sid and a line
    ''' total in tut_top, the column names the order-detail query in Siparis_Detay_Ekle produces. A
    ''' row earns tut_top times the item's a_puan percent times the customer's a_puancarp factor.
    ''' </summary>
    Public Function PUAN_DUZELT(tablo As DataTable, CariID As Int64) As Double
        '-------------------------------------------------------------------
        Dim SQL_STR As String = ""
        Dim STOK_TABLO As New DataTable
        Dim Stok_Puanli As Double = 0
        Dim Satir_Puan As Double = 0
        Dim ARA_1 As Double = 0
        Dim ARA_2 As Double = 0
        Dim SATIR_SIRA As Int64 = 0
        Dim FAT_PUANI As Double
        ' The customer factor is read once per call and applies to every row.
        Dim PUANCARP As Double = 0
        '------------------------------------------------------
        PUANCARP = VT_BILGI_Double(KUL.tfrm & "cari", "a_id", "a_puancarp", CariID)
        '------------------------------------------------------
        For SATIR_SIRA = 0 To tablo.Rows.Count - 1
            '--------------------------------------------------------------------------
            SQL_STR = "SELECT a_id, a_puan"
            SQL_STR = SQL_STR & " FROM " & KUL.tfrm & "stok"
            SQL_STR = SQL_STR & " WHERE (a_id = " & NULN(tablo, SATIR_SIRA, "sid") & ")"
            '--------------------------------------------------------------------------
            STOK_TABLO = SQL_TABLO(SQL_STR, "T", False, False, False)
            ' Rows whose stock id has no stock card are skipped and add nothing.
            If STOK_TABLO.Rows.Count > 0 Then
                Stok_Puanli = NULD(STOK_TABLO, 0, "a_puan")
            Else
                Continue For
            End If
            '--------------------------------------------------------------------------
            Try
                ' Worked example: tut_top 200, a_puan 5 and PUANCARP 2 give 200 * 5 / 100 * 2 = 20
                ' points. An exception here scores the row 0 instead of stopping the sum.
                Satir_Puan = NULN(tablo, SATIR_SIRA, "tut_top") * Stok_Puanli / 100 * PUANCARP
            Catch ex As Exception
                Satir_Puan = 0
            End Try
            '-----------------------------------------------------
            FAT_PUANI += Satir_Puan
        Next
        '-----------------------------------------------------
        Return FAT_PUANI
    End Function

    ''' <summary>
    ''' Records or removes the puancari row of invoice FTUR/FID for customer CariIDD. Only invoice
    ''' types 10 and 12 are handled, and KESIN picks the action: 1 inserts, 0 deletes, any other
    ''' value does nothing.
    ''' </summary>
    Public Sub PUAN_KAYIT(KESIN As Int64,
                          PTip As Int32,
                          FTUR As Int32,
                          FID As Int64,
                          CariIDD As Int64,
                          FatTar As String,
                          FatTutar As Double,
                          KazanilanPuan As Double,
                          PPUAN As Double)
        Dim QSTR As String = ""
        Dim TABLO As New DataTable
        Dim bytutar As Double = 0
        Dim NewTutar As Double = 0
        Dim PSIRA As Int64 = 0


        ' Customer id 1 is turned away before anything is read or written.
        If CariIDD = 1 Then
            '----------------------------------------------------
            'Perakende Müşteri Seçili İse Puan Kazanamaz
            '----------------------------------------------------
            Exit Sub
            '----------------------------------------------------
        End If



        '---------------------------------------------
        If FTUR = 10 Or FTUR = 12 Then
            '--------------------------------------------------------------
            'KAZANILAN PUANI BULUP KAYDET
            '--------------------------------------------------------------
            If KESIN = 1 Then
                '-----------------------------------------------------------------------
                QSTR = ""
                ' The new row's a_sira is one above the highest for this customer and point type,
                ' or 1 when there is none; a highest of 7 gives 8.
                QSTR = "SELECT MAX(a_sira) AS sira"
                QSTR = QSTR & " FROM " & KUL.tfrm & "puancari"
                QSTR = QSTR & " WHERE (a_cid = " & CariIDD & " ) AND (a_tip = " & PTip & ")"
                TABLO = SQL_TABLO(QSTR, "T", False, False, False)
                '-----------------------------------------------------------------------
                If TABLO.Rows.Count > 0 Then
                    PSIRA = NULN(TABLO, 0, "sira")
                End If
                '-----------------------------------------------------------------------
                If PSIRA = 0 Then
                    PSIRA = 1
                Else
                    PSIRA += 1
                End If
                '------------------------------------------
                QSTR = ""
                QSTR = "INSERT INTO " & KUL.tfrm & "puancari"
                QSTR = QSTR & " (a_cid, a_tip, a_sira, a_fattur, a_fatid, a_fattar, a_fattutar, a_fatodtur, a_kpuan, a_hpuan, a_kytl, a_hytl) "
                QSTR = QSTR & " Select "
                QSTR = QSTR & " " & CariIDD & " as a_cid,"
                QSTR = QSTR & " " & PTip & " as a_tip,"
                QSTR = QSTR & " " & PSIRA & " as a_sira,"
                QSTR = QSTR & " " & FTUR & " as a_fattur,"
                QSTR = QSTR & " " & FID & "" & " asa_fatid,"
                QSTR = QSTR & " N'" & Replace(TR2UK(FatTar), "'", "''") & "' as a_fattar,"
                QSTR = QSTR & " " & FatTutar & " as a_fattutar,"
                QSTR = QSTR & " '' as a_fatodtur,"
                ' a_kytl stores the points times PPUAN, so 150 points with PPUAN 0.5 give 75; the
                ' spent columns are written as 0.
                QSTR = QSTR & " " & KazanilanPuan & " as a_kpuan,"
                QSTR = QSTR & " 0 as a_hpuan,"
                QSTR = QSTR & " " & KazanilanPuan * PPUAN & " as a_kytl,"
                QSTR = QSTR & " 0 as a_hytl;"
                '--------------------------------------------------------------------
                SQL_KOS(QSTR, False)
                '--------------------------------------------------------------------
            End If
            '--------------------------------------------------------------
            'PUAN KAYIT SİLER
            '--------------------------------------------------------------
            If KESIN = 0 Then
                QSTR = ""
                ' The delete matches invoice type, invoice id and point type but not the customer,
                ' so it removes every PTip row of that invoice whatever customer it carries.
                QSTR = "DELETE FROM " & KUL.tfrm & "puancari"
                QSTR = QSTR & " WHERE (a_fattur = " & FTUR & ")"
                QSTR = QSTR & " AND (a_fatid = " & FID & ")"
                QSTR = QSTR & " AND (a_tip=" & PTip & ")"
                SQL_KOS(QSTR, False)
            End If
            '--------------------------------------------------------------
        End If
        '--------------------------------------------------------------

    End Sub

End Module
