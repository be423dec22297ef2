' Carries open customer credit balances, multi-purpose transfer slips and orders from the database
' read through EBAG into the one written through YBAG. Each step builds SQL text by hand: source
' tables take the EF or EFd prefix and target tables take YF or YFd. Rows are copied one at a time
' by loading a row into a Bilgi_D array and joining its column names and Tip_Don values into an
' INSERT. Child rows are copied only when SQL_KOS reports that the parent insert succeeded.
' Progress goes to SetText2, and a missing target table is reported through SetText.
Imports eyaz.eyazdll4
Imports Bilgi_D = GALBEREX.transfer.Bilgi_Deger
Partial Public Class A_DEVIR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each customer with unpaid instalments, writes two type-24 cash records that cancel each
    ''' other, then copies the customer's open instalment rows so that they hang off the second
    ''' record.
    ''' </summary>
    Public Sub Cari_Devir_Kredi()
        Dim sSQL As String = ""
        Dim TB_Cari As New DataTable
        Dim TB_Extre As New DataTable
        Dim TB_Kayit As New DataTable

        Dim satir_no As Long = 0

        Dim say4 As Long = 0
        Dim TB_NakitGC As New DataTable
        Dim MLBak As Double = 0
        Dim CariBUzama As Double = 0
        Dim CariBitir As Double = 0

        Dim alan_sayisi As Integer = 0

        Dim alan_adlari As String = ""
        Dim deger_bilgileri As String = ""

        Dim yaz_id As Long = 0

        Dim Tutar As Double = 0

        sSQL = ""
        ' Groups open instalment rows (a_kalan > 0) by customer and totals a_kalan, so each result
        ' row holds one customer and the amount still owed; ordering by a_kod sets the processing
        ' order.
        sSQL = "SELECT " & EFd & "takdet.a_cari, " & EF & "cari.a_kod, " & EF & "cari.a_adi, SUM(" & EFd & "takdet.a_kalan) AS Kalan"
        sSQL = sSQL & " FROM " & EFd & "takdet INNER JOIN"
        sSQL = sSQL & " " & EF & "cari ON " & EFd & "takdet.a_cari = " & EF & "cari.a_id"
        sSQL = sSQL & " WHERE(" & EFd & "takdet.a_kalan > 0)"
        sSQL = sSQL & " GROUP BY " & EFd & "takdet.a_cari, " & EF & "cari.a_kod, " & EF & "cari.a_adi"
        sSQL = sSQL & " ORDER BY " & EF & "cari.a_kod"
        TB_Cari = SQL_TABLO(EBAG, sSQL, "t", False, False, False)

        For satir_no = 0 To TB_Cari.Rows.Count - 1

            SetText2("Cari Kredi Devir " & satir_no & "/" & TB_Cari.Rows.Count & " :: ")

            ' Tutar is the customer's total open balance from the grouped query, for example 1500
            ' when three rows have 500 each left.
            Tutar = NULD(TB_Cari, satir_no, "Kalan")

            sSQL = ""
            sSQL = "SELECT  MAX(a_id) AS EB"
            sSQL = sSQL & " FROM " & YFd & "nakitgc"
            sSQL = sSQL & " WHERE(a_tur = 24)"
            TB_NakitGC = SQL_TABLO(YBAG, sSQL, "c", False, False, False)

            ' The next id is one above the current highest type-24 id. With a maximum of 7 this
            ' record gets 8, and because the query is run again before the second insert, that one
            ' gets 9.
            yaz_id = NULN(TB_NakitGC, 0, "EB") + 1

            sSQL = ""
            ' The first record carries the negated balance, and a_yerid repeats its own id, so the
            ' record points to itself.
            sSQL = "INSERT INTO " & YFd & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            sSQL = sSQL & " SELECT "
            sSQL = sSQL & " " & 24 & " AS a_tur, "
            sSQL = sSQL & " " & yaz_id & " AS a_id, "
            sSQL = sSQL & " 'G' AS a_gc, "
            sSQL = sSQL & " " & NULN(TB_Cari, satir_no, "a_cari") & " AS a_cari_id, "
            sSQL = sSQL & " 'C-DKRD001' AS a_islemno, "
            sSQL = sSQL & " 'C-DKRD001' AS a_belgeno, "
            sSQL = sSQL & "  " & NULN(TB_Cari, satir_no, "a_cari") & "  AS a_ref_id, "
            sSQL = sSQL & " N'" & TTAR.TR2UK(KUL.btar).ToString() & "' AS a_tarih, "
            sSQL = sSQL & " 'Cari Kredi Devir İşlemi (Ters Borç) ' AS a_ack, "
            ' For Tutar 1500 this writes -1500; the second insert below writes +1500, so the two
            ' records net to zero.
            sSQL = sSQL & " " & Tutar * -1 & " AS a_mebla, "
            sSQL = sSQL & " 'CARI-DEVİR' AS a_yer, "
            sSQL = sSQL & " " & 24 & " AS a_yertur, "
            sSQL = sSQL & " " & yaz_id & " AS a_yerid, "
            sSQL = sSQL & " N'" & KUL.KOD & "' AS a_cuser, "
            sSQL = sSQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()).ToString() & "' AS a_cdate, "
            sSQL = sSQL & " N'" & Date.Now.ToShortTimeString() & "' AS a_ctime, "
            sSQL = sSQL & " N'" & KUL.KOD & "' AS a_muser, "
            sSQL = sSQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()).ToString() & "' AS a_mdate, "
            sSQL = sSQL & " N'" & Date.Now.ToShortTimeString() & "' AS a_mtime"
            ' BG.cari_guncelle runs only when SQL_KOS returns True, which keeps its call tied to a
            ' record that was actually written.
            If SQL_KOS(YBAG, sSQL, False) Then
                BG.cari_guncelle(YBAG, YF, NULN(TB_Cari, satir_no, "a_cari"), Tutar * -1, "B+")
            End If


            ' Runs the MAX query again, so this record's id is one past the record just inserted;
            ' the instalment rows below take this second id.
            sSQL = ""
            sSQL = "SELECT  MAX(a_id) AS EB"
            sSQL = sSQL & " FROM " & YFd & "nakitgc"
            sSQL = sSQL & " WHERE(a_tur = 24)"
            TB_NakitGC = SQL_TABLO(YBAG, sSQL, "c", False, False, False)

            yaz_id = NULN(TB_NakitGC, 0, "EB") + 1

            sSQL = ""
            sSQL = "INSERT INTO " & YFd & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            sSQL = sSQL & " SELECT "
            sSQL = sSQL & " " & 24 & " AS a_tur, "
            sSQL = sSQL & " " & yaz_id & " AS a_id, "
            sSQL = sSQL & " 'G' AS a_gc, "
            sSQL = sSQL & " " & NULN(TB_Cari, satir_no, "a_cari") & " AS a_cari_id, "
            sSQL = sSQL & " 'C-DKRD001' AS a_islemno, "
            sSQL = sSQL & " 'C-DKRD001' AS a_belgeno, "
            sSQL = sSQL & "  " & NULN(TB_Cari, satir_no, "a_cari") & "  AS a_ref_id, "
            sSQL = sSQL & " N'" & TTAR.TR2UK(KUL.btar).ToString() & "' AS a_tarih, "
            sSQL = sSQL & " 'Cari Kredi Devir İşlemi (Borç) ' AS a_ack, "
            sSQL = sSQL & " " & Tutar & " AS a_mebla, "
            sSQL = sSQL & " 'CARI-DEVİR' AS a_yer, "
            sSQL = sSQL & " " & 24 & " AS a_yertur, "
            sSQL = sSQL & " " & yaz_id & " AS a_yerid, "
            sSQL = sSQL & " N'" & KUL.KOD & "' AS a_cuser, "
            sSQL = sSQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()).ToString() & "' AS a_cdate, "
            sSQL = sSQL & " N'" & Date.Now.ToShortTimeString() & "' AS a_ctime, "
            sSQL = sSQL & " N'" & KUL.KOD & "' AS a_muser, "
            sSQL = sSQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()).ToString() & "' AS a_mdate, "
            sSQL = sSQL & " N'" & Date.Now.ToShortTimeString() & "' AS a_mtime"
            If SQL_KOS(YBAG, sSQL, False) Then
                BG.cari_guncelle(YBAG, YF, NULN(TB_Cari, satir_no, "a_cari"), Tutar, "B+")
            End If


            ' Reloads every open instalment row of this customer from the source, with the same
            ' a_kalan > 0 filter used for the total, so the copied rows add up to Tutar.
            sSQL = ""
            sSQL = "SELECT a_tur, a_id, a_sira, a_cari, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu, a_otarih, a_odenen, a_odetur, a_kalan, a_ack, a_fisno, a_vadefark"
            sSQL = sSQL & " FROM " & EFd & "takdet"
            sSQL = sSQL & " WHERE (a_cari = " & NULN(TB_Cari, satir_no, "a_cari") & ") AND (a_kalan > 0)"
            TB_Extre = SQL_TABLO(EBAG, sSQL, "v", False, False, False)

            ' The array has one slot per column of TB_Extre and is reused for each instalment row;
            ' transfer.Temizle is called before the slots are refilled.
            Dim OK(TB_Extre.Columns.Count - 1) As Bilgi_D
            For say4 = 0 To TB_Extre.Rows.Count - 1

                SetText2("Cari Kredi Devir " & satir_no & "/" & TB_Cari.Rows.Count & " :: " & say4 & "/" & TB_Extre.Rows.Count)

                transfer.Temizle(OK)

                ' Fills each slot with the column name, the .NET type name of the column and the
                ' row's value, so Tip_Don can format the value by its type name later.
                For alan_sayisi = 0 To TB_Extre.Columns.Count - 1
                    OK(alan_sayisi).S_1Adi = TB_Extre.Columns(alan_sayisi).ColumnName
                    OK(alan_sayisi).S_2Tip = TB_Extre.Columns(alan_sayisi).DataType.Name
                    OK(alan_sayisi).S_3Veri = NULA(TB_Extre, say4, TB_Extre.Columns(alan_sayisi).ColumnName)
                Next alan_sayisi
                ' Re-keys the copied row to type 24 and to the second cash record's id, so that
                ' the instalments belong to the "Borç" record.
                OK(transfer.Index_Bul(OK, "a_tur")).S_3Veri = 24
                OK(transfer.Index_Bul(OK, "a_id")).S_3Veri = yaz_id
                ' a_sira is the zero-based row counter, so a customer with three open rows gets 0,
                ' 1 and 2.
                OK(transfer.Index_Bul(OK, "a_sira")).S_3Veri = say4

                OK(transfer.Index_Bul(OK, "a_pesinat")).S_3Veri = 0
                ' a_tutar is set to the customer's whole balance on every copied row, and
                ' a_pesinat and a_vadefark are set to 0.
                OK(transfer.Index_Bul(OK, "a_tutar")).S_3Veri = Tutar
                OK(transfer.Index_Bul(OK, "a_vadefark")).S_3Veri = 0
                alan_adlari = ""
                deger_bilgileri = ""
                ' Joins names and values in the same column order. The first column sets the
                ' strings without a leading comma, and later ones append ", " first, giving lists
                ' such as "a_tur, a_id, a_sira".
                For alan_sayisi = 0 To TB_Extre.Columns.Count - 1
                    If alan_adlari = "" Then
                        alan_adlari = OK(alan_sayisi).S_1Adi
                        deger_bilgileri = transfer.Tip_Don(OK(alan_sayisi).S_3Veri, OK(alan_sayisi).S_2Tip)
                    Else
                        alan_adlari = alan_adlari & ", " & OK(alan_sayisi).S_1Adi
                        deger_bilgileri = deger_bilgileri & ", " & transfer.Tip_Don(OK(alan_sayisi).S_3Veri, OK(alan_sayisi).S_2Tip)
                    End If
                Next alan_sayisi
                sSQL = ""
                sSQL = "INSERT INTO " & YFd & "takdet ( "
                sSQL = sSQL & " " & alan_adlari
                sSQL = sSQL & " )"
                sSQL = sSQL & " Values ( "
                sSQL = sSQL & " " & deger_bilgileri
                sSQL = sSQL & " )"
                ' The insert's result is not checked, so a row that fails leaves no trace beyond
                ' what SQL_KOS itself does.
                SQL_KOS(YBAG, sSQL, False)

            Next


        Next


    End Sub

    ''' <summary>
    ''' Copies multi-purpose transfer headers dated on or after Dev_Tar, keeping their ids, and
    ''' copies each header's detail rows after it.
    ''' </summary>
    Public Sub Cok_Amacli_Virman()
        Dim sSQL As String = ""
        Dim TB_Master As New DataTable
        Dim TB_Detay As New DataTable
        Dim TB_Varsa_Sil As New DataTable
        Dim ix As Long = 0
        Dim i2 As Long = 0
        Dim TB_Kayit As New DataTable
        Dim al_Say As Integer = 0
        Dim k As Integer = 0
        Dim al_ad As String = ""
        Dim al_de As String = ""
        Dim yaz_id As Long = 0
        Dim irsaliye As Double = 0

        ' The column list comes from the target table, so only columns that exist there are
        ' selected from the source; an empty list means the target table is missing, and the
        ' method stops.
        al_ad = Alan_Adlari(YBAG, YF & "cvirmanmas")

        If al_ad = "" Then
            SetText(SatNo() & " Virman Kayıtları " & YF & "cvirmanmas tablosu bulunamıyor.")
            Exit Sub
        End If

        SetText2("Çok Amaçlı Virman Fiş  Kayıtları Aktarılıyor.")

        sSQL = ""
        sSQL = "SELECT "
        sSQL = sSQL & " " & al_ad
        sSQL = sSQL & " FROM " & EF & "cvirmanmas"
        ' Dev_Tar is passed through TTAR.TR2UK and compared as a quoted Unicode string against
        ' a_tarih.
        sSQL = sSQL & " WHERE(a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        TB_Master = SQL_TABLO(EBAG, sSQL, "VERI", False, False, False)


        For ix = 0 To TB_Master.Rows.Count - 1

            SetText2("Virman Kayıtları : " & ix & " / " & TB_Master.Rows.Count)

            ' A new array is declared for each header row and sized to the result's column count.
            Dim OK(TB_Master.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(OK)
            For k = 0 To TB_Master.Columns.Count - 1
                OK(k).S_1Adi = TB_Master.Columns(k).ColumnName
                OK(k).S_2Tip = TB_Master.Columns(k).DataType.Name
                OK(k).S_3Veri = NULA(TB_Master, ix, TB_Master.Columns(k).ColumnName)
            Next k

            al_de = ""
            al_ad = ""
            ' al_ad is overwritten here with this row's column list; the list used by the SELECT
            ' is no longer needed at this point.
            For k = 0 To TB_Master.Columns.Count - 1
                If al_ad = "" Then
                    al_ad = OK(k).S_1Adi
                    al_de = transfer.Tip_Don(OK(k).S_3Veri, OK(k).S_2Tip)
                Else
                    al_ad = al_ad & ", " & OK(k).S_1Adi
                    al_de = al_de & ", " & transfer.Tip_Don(OK(k).S_3Veri, OK(k).S_2Tip)
                End If
            Next k

            sSQL = ""
            ' IDENTITY_INSERT ON lets SQL Server accept the source a_id into an identity column,
            ' so detail rows that refer to it through a_masid still match. It is turned OFF in the
            ' same batch.
            sSQL = "SET IDENTITY_INSERT " & YF & "cvirmanmas ON "
            sSQL = sSQL & " INSERT INTO " & YF & "cvirmanmas ( "
            sSQL = sSQL & " " & al_ad
            sSQL = sSQL & " )"
            sSQL = sSQL & " Values ( "
            sSQL = sSQL & " " & al_de
            sSQL = sSQL & " )SET IDENTITY_INSERT " & YF & "cvirmanmas OFF "

            ' Detail rows are copied only for headers whose insert succeeded, so no detail row is
            ' written for a header that is absent from the target.
            If SQL_KOS(YBAG, sSQL, False) Then

                ' Reloads the column list for the detail table, because al_ad was reused for the
                ' header insert.
                al_ad = Alan_Adlari(YBAG, YF & "cvirmandet")

                sSQL = ""
                sSQL = "SELECT "
                sSQL = sSQL & " " & al_ad
                sSQL = sSQL & " FROM " & EF & "cvirmandet"
                ' Detail rows are linked to the header through a_masid equal to the header's a_id.
                sSQL = sSQL & " WHERE (a_masid = " & NULN(TB_Master, ix, "a_id") & ")"
                TB_Detay = SQL_TABLO(EBAG, sSQL, "VERI", False, False, False)


                For i2 = 0 To TB_Detay.Rows.Count - 1

                    SetText2("Virman : " & ix & "/" & TB_Master.Rows.Count & " :::  " & i2 & "/" & TB_Detay.Rows.Count)

                    Dim OKn(TB_Detay.Columns.Count - 1) As Bilgi_D
                    transfer.Temizle(OKn)
                    For k = 0 To TB_Detay.Columns.Count - 1
                        OKn(k).S_1Adi = TB_Detay.Columns(k).ColumnName
                        OKn(k).S_2Tip = TB_Detay.Columns(k).DataType.Name
                        OKn(k).S_3Veri = NULA(TB_Detay, i2, TB_Detay.Columns(k).ColumnName)
                    Next k

                    al_de = ""
                    al_ad = ""
                    For k = 0 To TB_Detay.Columns.Count - 1
                        If al_ad = "" Then
                            al_ad = OKn(k).S_1Adi
                            al_de = transfer.Tip_Don(OKn(k).S_3Veri, OKn(k).S_2Tip)
                        Else
                            al_ad = al_ad & ", " & OKn(k).S_1Adi
                            al_de = al_de & ", " & transfer.Tip_Don(OKn(k).S_3Veri, OKn(k).S_2Tip)
                        End If
                    Next k
                    sSQL = ""
                    ' The detail table's identity column is also switched on for explicit values
                    ' and switched off after the insert.
                    sSQL = "SET IDENTITY_INSERT " & YF & "cvirmandet ON "
                    sSQL = sSQL & " INSERT INTO " & YF & "cvirmandet ( "
                    sSQL = sSQL & " " & al_ad
                    sSQL = sSQL & " )"
                    sSQL = sSQL & " Values ( "
                    sSQL = sSQL & " " & al_de
                    sSQL = sSQL & " ) SET IDENTITY_INSERT " & YF & "cvirmandet OFF"

                    SQL_KOS(YBAG, sSQL, False)

                Next
            End If
        Next


        SetText2("Çok Amaçlı Virman Kayıtları Aktarıldı....")
    End Sub

    ''' <summary>
    ''' Copies order headers dated on or after Dev_Tar, and after each header that is written, its
    ''' line rows and its link rows.
    ''' </summary>
    Public Sub Siparis_Devir()
        Dim sSQL As String = ""
        Dim TB_Master As New DataTable
        Dim TB_Detay As New DataTable
        Dim TB_Varsa_Sil As New DataTable
        Dim ix As Long = 0
        Dim i2 As Long = 0
        Dim TB_Kayit As New DataTable
        Dim al_Say As Integer = 0
        Dim k As Integer = 0
        Dim al_ad As String = ""
        Dim al_de As String = ""
        Dim yaz_id As Long = 0
        Dim irsaliye As Double = 0
        ' Takes the header column list from the target table; an empty result stops the method
        ' with a message.
        al_ad = Alan_Adlari(YBAG, YFd & "sipmas")

        If al_ad = "" Then
            SetText(SatNo() & " Sipariş Kayıtları " & YFd & "sipmas tablosu bulunamıyor.")
            Exit Sub
        End If

        SetText2("Sipariş  Kartları Aktarılıyor.")

        sSQL = ""
        sSQL = "SELECT "
        sSQL = sSQL & " " & al_ad
        sSQL = sSQL & " FROM " & EFd & "sipmas"
        sSQL = sSQL & " WHERE(a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        TB_Master = SQL_TABLO(EBAG, sSQL, "VERI", False, False, False)


        For ix = 0 To TB_Master.Rows.Count - 1

            SetText2("Sipariş : " & ix & " / " & TB_Master.Rows.Count)

            Dim OK(TB_Master.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(OK)
            For k = 0 To TB_Master.Columns.Count - 1
                OK(k).S_1Adi = TB_Master.Columns(k).ColumnName
                OK(k).S_2Tip = TB_Master.Columns(k).DataType.Name
                OK(k).S_3Veri = NULA(TB_Master, ix, TB_Master.Columns(k).ColumnName)
            Next k

            al_de = ""
            al_ad = ""
            For k = 0 To TB_Master.Columns.Count - 1
                If al_ad = "" Then
                    al_ad = OK(k).S_1Adi
                    al_de = transfer.Tip_Don(OK(k).S_3Veri, OK(k).S_2Tip)
                Else
                    al_ad = al_ad & ", " & OK(k).S_1Adi
                    al_de = al_de & ", " & transfer.Tip_Don(OK(k).S_3Veri, OK(k).S_2Tip)
                End If
            Next k

            sSQL = ""
            ' No IDENTITY_INSERT is used for orders, so the values from Tip_Don, key columns
            ' included, are inserted as they are.
            sSQL = "INSERT INTO " & YFd & "sipmas ( "
            sSQL = sSQL & " " & al_ad
            sSQL = sSQL & " )"
            sSQL = sSQL & " Values ( "
            sSQL = sSQL & " " & al_de
            sSQL = sSQL & " )"

            ' Lines and links are read only when the header insert succeeded.
            If SQL_KOS(YBAG, sSQL, False) Then

                al_ad = Alan_Adlari(YBAG, YFd & "sipdet")

                sSQL = ""
                sSQL = "SELECT "
                sSQL = sSQL & " " & al_ad
                sSQL = sSQL & " FROM " & EFd & "sipdet"
                ' Order lines belong to a header through the pair a_tur and a_id, so both must
                ' match.
                sSQL = sSQL & " WHERE(a_tur = " & NULN(TB_Master, ix, "a_tur") & " and a_id = " & NULN(TB_Master, ix, "a_id") & " )"
                TB_Detay = SQL_TABLO(EBAG, sSQL, "VERI", False, False, False)


                For i2 = 0 To TB_Detay.Rows.Count - 1

                    SetText2("Sipariş : " & ix & "/" & TB_Master.Rows.Count & " :::  " & i2 & "/" & TB_Detay.Rows.Count)

                    Dim OKn(TB_Detay.Columns.Count - 1) As Bilgi_D
                    transfer.Temizle(OKn)
                    For k = 0 To TB_Detay.Columns.Count - 1
                        OKn(k).S_1Adi = TB_Detay.Columns(k).ColumnName
                        OKn(k).S_2Tip = TB_Detay.Columns(k).DataType.Name
                        OKn(k).S_3Veri = NULA(TB_Detay, i2, TB_Detay.Columns(k).ColumnName)
                    Next k

                    al_de = ""
                    al_ad = ""
                    For k = 0 To TB_Detay.Columns.Count - 1
                        If al_ad = "" Then
                            al_ad = OKn(k).S_1Adi
                            al_de = transfer.Tip_Don(OKn(k).S_3Veri, OKn(k).S_2Tip)
                        Else
                            al_ad = al_ad & ", " & OKn(k).S_1Adi
                            al_de = al_de & ", " & transfer.Tip_Don(OKn(k).S_3Veri, OKn(k).S_2Tip)
                        End If
                    Next k
                    sSQL = ""
                    sSQL = "INSERT INTO " & YFd & "sipdet ( "
                    sSQL = sSQL & " " & al_ad
                    sSQL = sSQL & " )"
                    sSQL = sSQL & " Values ( "
                    sSQL = sSQL & " " & al_de
                    sSQL = sSQL & " )"

                    SQL_KOS(YBAG, sSQL, False)

                Next

                ' TB_Detay and al_ad are reused for the link table after the line loop has
                ' finished.
                al_ad = Alan_Adlari(YBAG, YFd & "sipbag")

                sSQL = ""
                sSQL = "SELECT "
                sSQL = sSQL & " " & al_ad
                sSQL = sSQL & " FROM " & EFd & "sipbag"
                ' Link rows point to the order through a_siptur and a_sipid rather than a_tur and
                ' a_id.
                sSQL = sSQL & " WHERE(a_siptur = " & NULN(TB_Master, ix, "a_tur") & " and a_sipid = " & NULN(TB_Master, ix, "a_id") & " )"
                TB_Detay = SQL_TABLO(EBAG, sSQL, "VERI", False, False, False)


                For i2 = 0 To TB_Detay.Rows.Count - 1

                    SetText2("Sipariş : " & ix & "/" & TB_Master.Rows.Count & " :::  " & i2 & "/" & TB_Detay.Rows.Count)

                    Dim OKn(TB_Detay.Columns.Count - 1) As Bilgi_D
                    transfer.Temizle(OKn)
                    For k = 0 To TB_Detay.Columns.Count - 1
                        OKn(k).S_1Adi = TB_Detay.Columns(k).ColumnName
                        OKn(k).S_2Tip = TB_Detay.Columns(k).DataType.Name
                        OKn(k).S_3Veri = NULA(TB_Detay, i2, TB_Detay.Columns(k).ColumnName)
                    Next k

                    al_de = ""
                    al_ad = ""
                    For k = 0 To TB_Detay.Columns.Count - 1
                        If al_ad = "" Then
                            al_ad = OKn(k).S_1Adi
                            al_de = transfer.Tip_Don(OKn(k).S_3Veri, OKn(k).S_2Tip)
                        Else
                            al_ad = al_ad & ", " & OKn(k).S_1Adi
                            al_de = al_de & ", " & transfer.Tip_Don(OKn(k).S_3Veri, OKn(k).S_2Tip)
                        End If
                    Next k
                    sSQL = ""
                    sSQL = "INSERT INTO " & YFd & "sipbag ( "
                    sSQL = sSQL & " " & al_ad
                    sSQL = sSQL & " )"
                    sSQL = sSQL & " Values ( "
                    sSQL = sSQL & " " & al_de
                    sSQL = sSQL & " )"

                    SQL_KOS(YBAG, sSQL, False)

                Next
            End If
        Next


        ' The closing message is shown whether or not each single insert succeeded.
        SetText2("Sipariş  Kartları Aktarıldı....")
    End Sub

End Class
