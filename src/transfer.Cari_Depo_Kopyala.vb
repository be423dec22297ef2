' Copies a cari record and its dependent rows, and a single ambar record, from tables named with
' the KUL.tfrm prefix and read through KB_SQL into tables named with the KUL.yfrm prefix and
' written through HB_SQL. Each copy follows the same steps. It reads the source row by a_id and
' looks for a target row with the same a_kod, then stops if one exists. Otherwise it temporarily
' repoints the shared B_SQL and KUL.tfrm globals to get the next id from TSAY. It then rebuilds
' the row column by column into a Bilgi_Deger array and inserts it. Outcomes are reported through
' the public fields zet_Islem, zet_Sonuc, zet_Bilgi and Yeni_ID rather than only through the
' Boolean return value. Kasa_Kopyala carries the same result fields and Init routine.
Imports System.Data.SqlClient
Imports System.Data
Imports eyaz.eyazdll4
Imports DevExpress.Skins
Partial Public Class transfer
    Partial Public Class Cari_Kopyala
        ''' <summary>
        ''' Returns True only when the main cari INSERT succeeds; the child-table copies that follow
        ''' never change the return value. zet_Sonuc ends as 0 for inserted, 1 for an existing row
        ''' with the same code and name, and 2 for not found, code clash, account-copy failure or
        ''' insert failure.
        ''' </summary>
        Public Function Kopyala_Cari(ByVal Id As Long) As Boolean
            Dim XTable As New DataTable
            Dim XTable2 As New DataTable
            Dim XTable3 As New DataTable
            Dim SQL_Kodu As String = ""
            Dim Alan_Liste As String = ""
            Dim Deger_Liste As String = ""
            Dim i As Integer
            Dim ii As Long
            Dim s As Long
            Dim x As Long
            Dim Bilgi As Bilgi_Deger()
            Dim Ana_Anahtar_Alani As String = ""
            Dim Kayit_Kod_Alani As String = ""
            Dim Kayit_Ad_Alani As String = ""
            Dim Kayit_Rumuz_Alani As String = ""
            Dim KB_Cari As String = ""
            Dim HB_CARI As String = ""
            ' These column names drive the source lookup (a_id), the duplicate check in the target
            ' (a_kod) and the name comparison (a_adi).
            Ana_Anahtar_Alani = "a_id"
            Kayit_Kod_Alani = "a_kod"
            Kayit_Ad_Alani = "a_adi"
            Kayit_Rumuz_Alani = ""
            ' Source and target tables differ only by prefix. For example, a prefix "x_" gives
            ' "x_cari". The source is always queried through KB_SQL and the target through HB_SQL.
            KB_Cari = KUL.tfrm & "cari"
            HB_CARI = KUL.yfrm & "cari"

            Dim KB_SQLX As String = ""
            Dim HB_SQLX As String = ""


            SQL_Kodu = "Select * "
            SQL_Kodu = SQL_Kodu & "  From " & KB_Cari
            ' Id is a Long concatenated straight into the text, so the filter is numeric, e.g.
            ' "Where a_id = 42".
            SQL_Kodu = SQL_Kodu & "  Where " & Ana_Anahtar_Alani & " = " & Id

            XTable = eyaz.eyazdll4.SQL_TABLO(KB_SQL, SQL_Kodu, "tablo", False, False, False)

            ' No source row: nothing is written, Yeni_ID echoes the requested Id, zet_Sonuc is 2
            ' and the function returns False.
            If XTable.Rows.Count = 0 Then
                Yeni_ID = Id
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                zet_Bilgi = zet_Bilgi & vbNewLine & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                zet_Bilgi = zet_Bilgi & vbNewLine & " ID : " & CStr(Id)
                Kopyala_Cari = False
            Else

                SQL_Kodu = "Select * "
                SQL_Kodu = SQL_Kodu & "  From " & HB_CARI
                ' The target is matched by code, not by id. Single quotes are doubled and the
                ' literal is N-prefixed, so a code AB'1 is sent as N'AB''1'.
                SQL_Kodu = SQL_Kodu & "  Where " & Kayit_Kod_Alani & " = N'" & Replace(eyaz.eyazdll4.NULA(XTable, 0, Kayit_Kod_Alani), "'", "''") & "'"

                XTable2 = eyaz.eyazdll4.SQL_TABLO(HB_SQL, SQL_Kodu, "tablo", False, False, False)

                ' Only the first target row with that code is examined.
                If XTable2.Rows.Count > 0 Then
                    ' Names are compared after Trim, so "ABC " and "ABC" count as equal. Same code
                    ' and name means the record is treated as already present: Yeni_ID takes the
                    ' target's a_id, Yedek_Kayit_Guncelle receives both ids, and the function
                    ' returns False with zet_Sonuc 1.
                    If Trim(eyaz.eyazdll4.NULA(XTable, 0, Kayit_Ad_Alani)) = Trim(eyaz.eyazdll4.NULA(XTable2, 0, Kayit_Ad_Alani)) Then
                        Yeni_ID = eyaz.eyazdll4.NULN(XTable2, 0, Ana_Anahtar_Alani)
                        zet_Islem = False
                        zet_Sonuc = 1
                        zet_Bilgi = "Kayıt Zaten Var.."

                        Kopyala_Cari = False
                        Call Yedek_Kayit_Guncelle("cari", Id, Yeni_ID)
                        Exit Function
                    Else
                        ' Same code with a different name is a clash. Nothing is inserted,
                        ' zet_Sonuc is 2, and the message shows the target row's id, code and
                        ' name.
                        Yeni_ID = eyaz.eyazdll4.NULN(XTable2, 0, "a_id")
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = "Yedeklenmek istenilen verinin Kodu Aynı Adı Farklı Başka bir kayıt ile çakışması var."
                        zet_Bilgi = zet_Bilgi & vbNewLine & " ID  : " & eyaz.eyazdll4.NULA(XTable2, 0, "a_id")
                        zet_Bilgi = zet_Bilgi & vbNewLine & " Kod : " & eyaz.eyazdll4.NULA(XTable2, 0, "a_kod")
                        zet_Bilgi = zet_Bilgi & vbNewLine & " Adi : " & eyaz.eyazdll4.NULA(XTable2, 0, "a_adi")
                        Kopyala_Cari = False
                        Exit Function
                    End If
                End If

                ' Saves the shared B_SQL and KUL.tfrm values; HB_SQLX here holds the saved tfrm
                ' prefix.
                KB_SQLX = eyaz.eyazdll4.B_SQL
                HB_SQLX = eyaz.eyazdll4.KUL.tfrm


                ' While B_SQL equals HB_SQL and tfrm equals yfrm, MAX_Cari(1) runs against the
                ' target, and x becomes the new a_id. The restore below must come before the child
                ' SELECTs, which build their table names from KUL.tfrm and must still read the
                ' source tables.
                eyaz.eyazdll4.B_SQL = HB_SQL
                eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm

                x = eyaz.eyazdll4.TSAY.MAX_Cari(1)

                eyaz.eyazdll4.B_SQL = KB_SQLX
                eyaz.eyazdll4.KUL.tfrm = HB_SQLX


                ' One Bilgi slot per source column holds the column name, its .NET type name (e.g.
                ' "Int64", "String") and the first row's value as text. Temizle runs before
                ' filling.
                ReDim Bilgi(XTable.Columns.Count - 1)
                Call Temizle(Bilgi)
                For i = 0 To XTable.Columns.Count - 1
                    Bilgi(i).S_1Adi = XTable.Columns(i).ColumnName
                    Bilgi(i).S_2Tip = XTable.Columns(i).DataType.Name
                    Bilgi(i).S_3Veri = eyaz.eyazdll4.NULA(XTable, 0, XTable.Columns(i).ColumnName)
                Next
                ' The source id is replaced so the target row gets the number obtained above
                ' instead of colliding with the source key.
                Bilgi(Index_Bul(Bilgi, "a_id")).S_3Veri = CStr(x)

                ' Balance and debit/credit totals start at zero and the balance type starts empty,
                ' instead of taking the source values.
                Bilgi(Index_Bul(Bilgi, "a_abakiye")).S_3Veri = "0"
                Bilgi(Index_Bul(Bilgi, "a_bbakiye")).S_3Veri = "0"
                Bilgi(Index_Bul(Bilgi, "a_bakiye")).S_3Veri = "0"
                Bilgi(Index_Bul(Bilgi, "a_bakiyetur")).S_3Veri = ""
                Bilgi(Index_Bul(Bilgi, "a_dborc")).S_3Veri = "0"
                Bilgi(Index_Bul(Bilgi, "a_dalacak")).S_3Veri = "0"

                ' When Val of the Parametre(-1, "101") result is 0, both account links are zeroed.
                ' Otherwise each non-zero link is copied through Muhasebe_Kopyala and rewritten to
                ' the id it reports.
                If Val(eyaz.eyazdll4.Parametre(-1, "101")) = 0 Then
                    Bilgi(Index_Bul(Bilgi, "a_hpid")).S_3Veri = "0"
                    Bilgi(Index_Bul(Bilgi, "a_hpidsat")).S_3Veri = "0"
                Else
                    Dim Okumax As New Muhasebe_Kopyala

                    ' A zero or non-numeric a_hpid (Val gives 0) is stored as "0" without calling
                    ' Kopyala_Hesap.
                    If Val(Bilgi(Index_Bul(Bilgi, "a_hpid")).S_3Veri) <> 0 Then

                        Okumax.Init()
                        Okumax.Kopyala_Hesap(CLng(Bilgi(Index_Bul(Bilgi, "a_hpid")).S_3Veri), "")
                        ' A Yeni_ID of 0 from Kopyala_Hesap aborts the copy with that object's
                        ' message. No cari row has been inserted yet at this point.
                        If Okumax.Yeni_ID = 0 Then
                            Yeni_ID = Okumax.Yeni_ID
                            zet_Islem = False
                            zet_Sonuc = 2
                            zet_Bilgi = Okumax.zet_Bilgi
                            Kopyala_Cari = False
                            Exit Function
                        Else
                            Bilgi(Index_Bul(Bilgi, "a_hpid")).S_3Veri = CStr(Okumax.Yeni_ID)
                        End If
                    Else
                        Bilgi(Index_Bul(Bilgi, "a_hpid")).S_3Veri = CStr(0)
                    End If

                    ' Same handling for a_hpidsat. Okumax is re-initialised first. If this step
                    ' fails, whatever the a_hpid step already did is not undone.
                    If Val(Bilgi(Index_Bul(Bilgi, "a_hpidsat")).S_3Veri) <> 0 Then

                        Okumax.Init()
                        Okumax.Kopyala_Hesap(CLng(Bilgi(Index_Bul(Bilgi, "a_hpidsat")).S_3Veri), "")
                        If Okumax.Yeni_ID = 0 Then
                            Yeni_ID = Okumax.Yeni_ID
                            zet_Islem = False
                            zet_Sonuc = 2
                            zet_Bilgi = Okumax.zet_Bilgi
                            Kopyala_Cari = False
                            Exit Function
                        Else
                            Bilgi(Index_Bul(Bilgi, "a_hpidsat")).S_3Veri = CStr(Okumax.Yeni_ID)
                        End If
                    Else
                        Bilgi(Index_Bul(Bilgi, "a_hpidsat")).S_3Veri = CStr(0)
                    End If

                End If

                ' Names and values are appended in the same column order, so positions line up.
                ' For example, columns a_id (Int64) and a_kod (String) give "a_id, a_kod" and two
                ' Tip_Don results joined by ", ".
                For i = 0 To XTable.Columns.Count - 1
                    If Alan_Liste = "" Then
                        Alan_Liste = Bilgi(i).S_1Adi
                        Deger_Liste = Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                    Else
                        Alan_Liste = Alan_Liste & ", " & Bilgi(i).S_1Adi
                        Deger_Liste = Deger_Liste & ", " & Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                    End If
                Next

                SQL_Kodu = ""
                ' The INSERT names every source column, so the target table must have each of
                ' them.
                SQL_Kodu = "INSERT INTO " & HB_CARI & " ( "
                SQL_Kodu = SQL_Kodu & " " & Alan_Liste & " )"
                SQL_Kodu = SQL_Kodu & " Values ( "
                SQL_Kodu = SQL_Kodu & " " & Deger_Liste & " )"

                ' Everything after this depends on this Boolean: child rows are copied only when
                ' it is True.
                zet_Islem = eyaz.eyazdll4.SQL_KOS(HB_SQL, SQL_Kodu, True)

                ' Yeni_ID is set before the child copies because each of them writes Yeni_ID into
                ' its link column.
                If zet_Islem = True Then
                    Yeni_ID = x
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Kopyala_Cari = zet_Islem

                    ' City, type and group names are inserted into their lookup tables only when
                    ' non-empty, and these results are not checked. tbl_sehir has no prefix, while
                    ' cariht and carihg take the KUL.yfrm prefix.
                    If Bilgi(Index_Bul(Bilgi, "a_fsehir")).S_3Veri <> "" Then
                        SQL_Kodu = ""
                        SQL_Kodu = "INSERT INTO tbl_sehir(a_adi)"
                        SQL_Kodu = SQL_Kodu & " Select " & "N'" & Replace(Bilgi(Index_Bul(Bilgi, "a_fsehir")).S_3Veri, "'", "''") & "'" & " as a_adi"
                        eyaz.eyazdll4.SQL_KOS(HB_SQL, SQL_Kodu, False)
                    End If

                    If Bilgi(Index_Bul(Bilgi, "a_ssehir")).S_3Veri <> "" Then
                        SQL_Kodu = ""
                        SQL_Kodu = "INSERT INTO tbl_sehir(a_adi)"
                        SQL_Kodu = SQL_Kodu & " Select " & "N'" & Replace(Bilgi(Index_Bul(Bilgi, "a_ssehir")).S_3Veri, "'", "''") & "'" & " as a_adi"
                        eyaz.eyazdll4.SQL_KOS(HB_SQL, SQL_Kodu, False)
                    End If

                    If Bilgi(Index_Bul(Bilgi, "a_htur")).S_3Veri <> "" Then
                        SQL_Kodu = ""
                        SQL_Kodu = "INSERT INTO " & eyaz.eyazdll4.KUL.yfrm & "cariht(a_adi)"
                        SQL_Kodu = SQL_Kodu & " Select " & "N'" & Replace(Bilgi(Index_Bul(Bilgi, "a_htur")).S_3Veri, "'", "''") & "'" & " as a_adi"
                        eyaz.eyazdll4.SQL_KOS(HB_SQL, SQL_Kodu, False)
                    End If
                    If Bilgi(Index_Bul(Bilgi, "a_hgrp")).S_3Veri <> "" Then
                        SQL_Kodu = ""
                        SQL_Kodu = "INSERT INTO " & eyaz.eyazdll4.KUL.yfrm & "carihg(a_adi)"
                        SQL_Kodu = SQL_Kodu & " Select " & "N'" & Replace(Bilgi(Index_Bul(Bilgi, "a_hgrp")).S_3Veri, "'", "''") & "'" & " as a_adi"
                        eyaz.eyazdll4.SQL_KOS(HB_SQL, SQL_Kodu, False)
                    End If


                    'Kimlik Bilgileri
                    SQL_Kodu = "Select * "
                    SQL_Kodu = SQL_Kodu & "  From " & eyaz.eyazdll4.KUL.tfrm & "kimlik"
                    ' Only source rows with this a_id and a_tur = 2 are copied.
                    SQL_Kodu = SQL_Kodu & "  Where a_id = " & CStr(Id) & " AND a_tur = 2"

                    ' XTable is reused; the cari row read earlier is no longer needed.
                    XTable = eyaz.eyazdll4.SQL_TABLO(KB_SQL, SQL_Kodu, "tablo", False, False, False)

                    ' Each child table follows one pattern. Bilgi is sized once per table and
                    ' cleared for each row. It is filled from that row, its link column is
                    ' repointed to Yeni_ID, and the row is inserted. SQL_KOS results are ignored,
                    ' so a failing row neither stops the next one nor changes the return value.
                    If XTable.Rows.Count > 0 Then
                        ReDim Bilgi(XTable.Columns.Count - 1)
                        For ii = 0 To XTable.Rows.Count - 1
                            Alan_Liste = ""
                            Deger_Liste = ""

                            Call Temizle(Bilgi)
                            For i = 0 To XTable.Columns.Count - 1
                                Bilgi(i).S_1Adi = XTable.Columns(i).ColumnName
                                Bilgi(i).S_2Tip = XTable.Columns(i).DataType.Name
                                Bilgi(i).S_3Veri = eyaz.eyazdll4.NULA(XTable, ii, XTable.Columns(i).ColumnName)
                            Next
                            ' kimlik rows link to the cari through a_id, which now carries the new
                            ' id.
                            Bilgi(Index_Bul(Bilgi, "a_id")).S_3Veri = CStr(Yeni_ID)
                            For i = 0 To XTable.Columns.Count - 1
                                If Alan_Liste = "" Then
                                    Alan_Liste = Bilgi(i).S_1Adi
                                    Deger_Liste = Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                                Else
                                    Alan_Liste = Alan_Liste & ", " & Bilgi(i).S_1Adi
                                    Deger_Liste = Deger_Liste & ", " & Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                                End If
                            Next

                            SQL_Kodu = ""
                            SQL_Kodu = "INSERT INTO " & eyaz.eyazdll4.KUL.yfrm & "kimlik ( "
                            SQL_Kodu = SQL_Kodu & " " & Alan_Liste & " )"
                            SQL_Kodu = SQL_Kodu & " Values ( "
                            SQL_Kodu = SQL_Kodu & " " & Deger_Liste & " )"


                            eyaz.eyazdll4.SQL_KOS(HB_SQL, SQL_Kodu, True)
                        Next

                    End If

                    'Çalışanlar
                    SQL_Kodu = "Select * "
                    SQL_Kodu = SQL_Kodu & "  From " & eyaz.eyazdll4.KUL.tfrm & "calisan"
                    ' calisan rows link through a_mus_id rather than a_id.
                    SQL_Kodu = SQL_Kodu & "  Where a_mus_id = " & CStr(Id)

                    XTable = eyaz.eyazdll4.SQL_TABLO(KB_SQL, SQL_Kodu, "tablo", False, False, False)

                    If XTable.Rows.Count > 0 Then
                        ReDim Bilgi(XTable.Columns.Count - 1)
                        For ii = 0 To XTable.Rows.Count - 1
                            Alan_Liste = ""
                            Deger_Liste = ""

                            Call Temizle(Bilgi)
                            For i = 0 To XTable.Columns.Count - 1
                                Bilgi(i).S_1Adi = XTable.Columns(i).ColumnName
                                Bilgi(i).S_2Tip = XTable.Columns(i).DataType.Name
                                Bilgi(i).S_3Veri = eyaz.eyazdll4.NULA(XTable, ii, XTable.Columns(i).ColumnName)
                            Next
                            Bilgi(Index_Bul(Bilgi, "a_mus_id")).S_3Veri = CStr(Yeni_ID)
                            ' a_sira is renumbered 1, 2, 3… in read order. Source values 4 and 7
                            ' become 1 and 2. The SELECT has no ORDER BY, so the order is whatever
                            ' the query returns.
                            Bilgi(Index_Bul(Bilgi, "a_sira")).S_3Veri = CStr(ii + 1)

                            For i = 0 To XTable.Columns.Count - 1
                                If Alan_Liste = "" Then
                                    Alan_Liste = Bilgi(i).S_1Adi
                                    Deger_Liste = Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                                Else
                                    Alan_Liste = Alan_Liste & ", " & Bilgi(i).S_1Adi
                                    Deger_Liste = Deger_Liste & ", " & Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                                End If
                            Next

                            SQL_Kodu = ""
                            SQL_Kodu = "INSERT INTO " & eyaz.eyazdll4.KUL.yfrm & "calisan ( "
                            SQL_Kodu = SQL_Kodu & " " & Alan_Liste & " )"
                            SQL_Kodu = SQL_Kodu & " Values ( "
                            SQL_Kodu = SQL_Kodu & " " & Deger_Liste & " )"


                            eyaz.eyazdll4.SQL_KOS(HB_SQL, SQL_Kodu, True)
                        Next
                    End If

                    'Cari Banka
                    SQL_Kodu = "Select * "
                    SQL_Kodu = SQL_Kodu & "  From " & eyaz.eyazdll4.KUL.tfrm & "carbanka"
                    ' carbanka rows are copied exactly like calisan rows: relinked through
                    ' a_mus_id and renumbered in a_sira.
                    SQL_Kodu = SQL_Kodu & "  Where a_mus_id = " & CStr(Id)

                    XTable = eyaz.eyazdll4.SQL_TABLO(KB_SQL, SQL_Kodu, "tablo", False, False, False)

                    If XTable.Rows.Count > 0 Then
                        ReDim Bilgi(XTable.Columns.Count - 1)
                        For ii = 0 To XTable.Rows.Count - 1
                            Alan_Liste = ""
                            Deger_Liste = ""
                            Call Temizle(Bilgi)
                            For i = 0 To XTable.Columns.Count - 1
                                Bilgi(i).S_1Adi = XTable.Columns(i).ColumnName
                                Bilgi(i).S_2Tip = XTable.Columns(i).DataType.Name
                                Bilgi(i).S_3Veri = eyaz.eyazdll4.NULA(XTable, ii, XTable.Columns(i).ColumnName)
                            Next
                            Bilgi(Index_Bul(Bilgi, "a_mus_id")).S_3Veri = CStr(Yeni_ID)
                            Bilgi(Index_Bul(Bilgi, "a_sira")).S_3Veri = CStr(ii + 1)

                            For i = 0 To XTable.Columns.Count - 1
                                If Alan_Liste = "" Then
                                    Alan_Liste = Bilgi(i).S_1Adi
                                    Deger_Liste = Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                                Else
                                    Alan_Liste = Alan_Liste & ", " & Bilgi(i).S_1Adi
                                    Deger_Liste = Deger_Liste & ", " & Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                                End If
                            Next

                            SQL_Kodu = ""
                            SQL_Kodu = "INSERT INTO " & eyaz.eyazdll4.KUL.yfrm & "carbanka ( "
                            SQL_Kodu = SQL_Kodu & " " & Alan_Liste & " )"
                            SQL_Kodu = SQL_Kodu & " Values ( "
                            SQL_Kodu = SQL_Kodu & " " & Deger_Liste & " )"


                            eyaz.eyazdll4.SQL_KOS(HB_SQL, SQL_Kodu, True)
                        Next
                    End If

                    'Cari Adres
                    SQL_Kodu = "Select * "
                    SQL_Kodu = SQL_Kodu & "  From " & eyaz.eyazdll4.KUL.tfrm & "cari_adres"
                    ' cari_adres rows link through a_id and also get a renumbered a_sira.
                    SQL_Kodu = SQL_Kodu & "  Where a_id = " & CStr(Id)

                    XTable = eyaz.eyazdll4.SQL_TABLO(KB_SQL, SQL_Kodu, "tablo", False, False, False)

                    If XTable.Rows.Count > 0 Then
                        ReDim Bilgi(XTable.Columns.Count - 1)
                        For ii = 0 To XTable.Rows.Count - 1
                            Alan_Liste = ""
                            Deger_Liste = ""
                            Call Temizle(Bilgi)
                            For i = 0 To XTable.Columns.Count - 1
                                Bilgi(i).S_1Adi = XTable.Columns(i).ColumnName
                                Bilgi(i).S_2Tip = XTable.Columns(i).DataType.Name
                                Bilgi(i).S_3Veri = eyaz.eyazdll4.NULA(XTable, ii, XTable.Columns(i).ColumnName)
                            Next
                            Bilgi(Index_Bul(Bilgi, "a_id")).S_3Veri = CStr(Yeni_ID)
                            Bilgi(Index_Bul(Bilgi, "a_sira")).S_3Veri = CStr(ii + 1)

                            For i = 0 To XTable.Columns.Count - 1
                                If Alan_Liste = "" Then
                                    Alan_Liste = Bilgi(i).S_1Adi
                                    Deger_Liste = Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                                Else
                                    Alan_Liste = Alan_Liste & ", " & Bilgi(i).S_1Adi
                                    Deger_Liste = Deger_Liste & ", " & Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                                End If
                            Next

                            SQL_Kodu = ""
                            SQL_Kodu = "INSERT INTO " & eyaz.eyazdll4.KUL.yfrm & "cari_adres ( "
                            SQL_Kodu = SQL_Kodu & " " & Alan_Liste & " )"
                            SQL_Kodu = SQL_Kodu & " Values ( "
                            SQL_Kodu = SQL_Kodu & " " & Deger_Liste & " )"


                            eyaz.eyazdll4.SQL_KOS(HB_SQL, SQL_Kodu, True)
                        Next
                    End If
                    'Özel Günler

                    SQL_Kodu = "Select * "
                    SQL_Kodu = SQL_Kodu & "  From " & eyaz.eyazdll4.KUL.tfrm & "ozelgun"
                    ' ozelgun rows link through a_mus_id; each row's type is handled before its
                    ' insert.
                    SQL_Kodu = SQL_Kodu & "  Where a_mus_id = " & CStr(Id)

                    XTable = eyaz.eyazdll4.SQL_TABLO(KB_SQL, SQL_Kodu, "tablo", False, False, False)

                    If XTable.Rows.Count > 0 Then
                        ReDim Bilgi(XTable.Columns.Count - 1)
                        For ii = 0 To XTable.Rows.Count - 1

                            Alan_Liste = ""
                            Deger_Liste = ""
                            Call Temizle(Bilgi)
                            For i = 0 To XTable.Columns.Count - 1
                                Bilgi(i).S_1Adi = XTable.Columns(i).ColumnName
                                Bilgi(i).S_2Tip = XTable.Columns(i).DataType.Name
                                Bilgi(i).S_3Veri = eyaz.eyazdll4.NULA(XTable, ii, XTable.Columns(i).ColumnName)
                            Next

                            'Tip kopyalansın.
                            SQL_Kodu = ""
                            SQL_Kodu = "SELECT a_adi, a_id"
                            SQL_Kodu = SQL_Kodu & " FROM " & eyaz.eyazdll4.KUL.tfrm & "ozelguntan"
                            ' The row's a_tip text is looked up by name in the source ozelguntan
                            ' table; the quote doubling keeps a name with an apostrophe valid.
                            SQL_Kodu = SQL_Kodu & " WHERE (a_adi = N'" & Replace(Bilgi(Index_Bul(Bilgi, "a_tip")).S_3Veri, "'", "''") & "')"
                            XTable3 = eyaz.eyazdll4.SQL_TABLO(KB_SQL, SQL_Kodu, "TABLO", False, False, False)
                            ' Kopyala_OzelGun receives the a_id of the first matching definition
                            ' before the ozelgun row is inserted. Its result is not checked, the
                            ' a_tip text is stored unchanged, and with no match nothing extra is
                            ' copied.
                            If XTable3.Rows.Count > 0 Then
                                Call Kopyala_OzelGun(eyaz.eyazdll4.NULN(XTable3, 0, "a_id"))
                            End If

                            Bilgi(Index_Bul(Bilgi, "a_mus_id")).S_3Veri = CStr(Yeni_ID)
                            Bilgi(Index_Bul(Bilgi, "a_sira")).S_3Veri = CStr(ii + 1)

                            For i = 0 To XTable.Columns.Count - 1
                                If Alan_Liste = "" Then
                                    Alan_Liste = Bilgi(i).S_1Adi
                                    Deger_Liste = Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                                Else
                                    Alan_Liste = Alan_Liste & ", " & Bilgi(i).S_1Adi
                                    Deger_Liste = Deger_Liste & ", " & Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                                End If
                            Next

                            SQL_Kodu = ""
                            SQL_Kodu = "INSERT INTO " & eyaz.eyazdll4.KUL.yfrm & "ozelgun ( "
                            SQL_Kodu = SQL_Kodu & " " & Alan_Liste & " )"
                            SQL_Kodu = SQL_Kodu & " Values ( "
                            SQL_Kodu = SQL_Kodu & " " & Deger_Liste & " )"


                            eyaz.eyazdll4.SQL_KOS(HB_SQL, SQL_Kodu, True)
                        Next
                    End If

                Else
                    ' The insert failed: zet_Islem is already False from SQL_KOS, Yeni_ID is -1
                    ' and no child tables are touched.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Kopyala_Cari = zet_Islem
                End If
            End If
        End Function


    End Class


    ''' <summary>
    ''' Copies one ambar row by the same steps as the cari copy. It has no account links and no
    ''' child tables, and Ambar_stok runs against the target after a successful insert.
    ''' </summary>
    Public Class Depo_Kopyala

        Public zet_Islem As Boolean
        ''' <summary>
        ''' Set to 0 after an insert, 1 when a row with the same code and name exists, and 2 for not
        ''' found, code clash or failed insert.
        ''' </summary>
        Public zet_Sonuc As Long
        Public zet_Bilgi As String
        ''' <summary>
        ''' The source Id when not found, the existing target a_id for a duplicate or clash, the new
        ''' id after an insert, and -1 after a failed insert.
        ''' </summary>
        Public Yeni_ID As Long
        ''' <summary>
        ''' KB_SQL is passed to every SQL_TABLO read of the source; HB_SQL is used for the target
        ''' read, the INSERT, and as the temporary B_SQL value.
        ''' </summary>
        Public KB_SQL As String
        Public HB_SQL As String


        ''' <summary>
        ''' zet_Islem keeps its default False and zet_Bilgi its default Nothing until a copy runs.
        ''' </summary>
        Sub New()
            zet_Sonuc = 0
            Yeni_ID = 0
            KB_SQL = ""
            HB_SQL = ""
        End Sub


        ''' <summary>
        ''' Copies the current KB_SQL and HB_SQL into XKB_SQL and XHB_SQL. Because the values are
        ''' taken at call time, set the public fields first.
        ''' </summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

        ''' <summary>
        ''' Returns True only when the ambar INSERT succeeds; the outcome is also left in the zet_*
        ''' fields and Yeni_ID.
        ''' </summary>
        Public Function Kopyala_Depo(ByVal Id As Long) As Boolean


            Dim XTable As New DataTable
            Dim XTable2 As New DataTable
            Dim SQL_Kodu As String = ""
            Dim Alan_Liste As String = ""
            Dim Deger_Liste As String = ""
            Dim i As Integer
            Dim s As Long
            Dim x As Long
            Dim Bilgi As Bilgi_Deger()
            Dim Ana_Anahtar_Alani As String = ""
            Dim Kayit_Kod_Alani As String = ""
            Dim Kayit_Ad_Alani As String = ""
            Dim Kayit_Rumuz_Alani As String = ""
            Dim tablo_adi_B As String = ""
            Dim tablo_adi_y As String = ""
            Ana_Anahtar_Alani = "a_id"
            Kayit_Kod_Alani = "a_kod"
            Kayit_Ad_Alani = "a_adi"
            Kayit_Rumuz_Alani = ""
            ' Source and target ambar tables differ only by the KUL.tfrm versus KUL.yfrm prefix.
            tablo_adi_B = KUL.tfrm & "ambar"
            tablo_adi_y = KUL.yfrm & "ambar"
            Dim KB_SQLX As String = ""
            Dim HB_SQLX As String = ""


            SQL_Kodu = "Select * "
            SQL_Kodu = SQL_Kodu & "  From " & tablo_adi_B
            SQL_Kodu = SQL_Kodu & "  Where " & Ana_Anahtar_Alani & " = " & Id

            XTable = eyaz.eyazdll4.SQL_TABLO(KB_SQL, SQL_Kodu, "tablo", False, False, False)

            ' Not found: nothing is written, Yeni_ID echoes Id, zet_Sonuc is 2 and the function
            ' returns False.
            If XTable.Rows.Count = 0 Then
                Yeni_ID = Id
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                zet_Bilgi = zet_Bilgi & vbNewLine & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                zet_Bilgi = zet_Bilgi & vbNewLine & " ID : " & CStr(Id)
                Kopyala_Depo = False
            Else

                SQL_Kodu = "Select * "
                SQL_Kodu = SQL_Kodu & "  From " & tablo_adi_y
                SQL_Kodu = SQL_Kodu & "  Where " & Kayit_Kod_Alani & " = N'" & Replace(eyaz.eyazdll4.NULA(XTable, 0, Kayit_Kod_Alani), "'", "''") & "'"

                XTable2 = eyaz.eyazdll4.SQL_TABLO(HB_SQL, SQL_Kodu, "tablo", False, False, False)

                If XTable2.Rows.Count > 0 Then
                    ' Unlike the cari copy, names are compared without Trim, so "ABC " and "ABC"
                    ' differ and fall into the clash branch.
                    If eyaz.eyazdll4.NULA(XTable, 0, Kayit_Ad_Alani) = eyaz.eyazdll4.NULA(XTable2, 0, Kayit_Ad_Alani) Then
                        Yeni_ID = eyaz.eyazdll4.NULN(XTable2, 0, Ana_Anahtar_Alani)
                        zet_Islem = False
                        zet_Sonuc = 1
                        zet_Bilgi = "Kayıt Zaten Var.."

                        Kopyala_Depo = False
                        ' The existing row is reported with zet_Sonuc 1, and Yedek_Kayit_Guncelle
                        ' receives "ambar" with the source and target ids.
                        Call Yedek_Kayit_Guncelle("ambar", Id, Yeni_ID)
                        Exit Function
                    Else
                        Yeni_ID = eyaz.eyazdll4.NULN(XTable2, 0, "a_id")
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = "Yedeklenmek istenilen verinin Kodu Aynı Adı Farklı Başka bir kayıt ile çakışması var."
                        zet_Bilgi = zet_Bilgi & vbNewLine & " ID  : " & eyaz.eyazdll4.NULA(XTable2, 0, "a_id")
                        zet_Bilgi = zet_Bilgi & vbNewLine & " Kod : " & eyaz.eyazdll4.NULA(XTable2, 0, "a_kod")
                        zet_Bilgi = zet_Bilgi & vbNewLine & " Adi : " & eyaz.eyazdll4.NULA(XTable2, 0, "a_adi")
                        Kopyala_Depo = False
                        Exit Function
                    End If
                End If

                KB_SQLX = eyaz.eyazdll4.B_SQL
                HB_SQLX = eyaz.eyazdll4.KUL.tfrm

                ' B_SQL and KUL.tfrm point at the target only while MAX_Ambar(1) picks s, then
                ' they are restored.
                eyaz.eyazdll4.B_SQL = HB_SQL
                eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm

                s = eyaz.eyazdll4.TSAY.MAX_Ambar(1)

                eyaz.eyazdll4.B_SQL = KB_SQLX
                eyaz.eyazdll4.KUL.tfrm = HB_SQLX


                ReDim Bilgi(XTable.Columns.Count - 1)
                Call Temizle(Bilgi)
                For i = 0 To XTable.Columns.Count - 1
                    Bilgi(i).S_1Adi = XTable.Columns(i).ColumnName
                    Bilgi(i).S_2Tip = XTable.Columns(i).DataType.Name
                    Bilgi(i).S_3Veri = eyaz.eyazdll4.NULA(XTable, 0, XTable.Columns(i).ColumnName)
                Next
                ' The source a_id is replaced by s; every other column is copied as read, through
                ' Tip_Don.
                Bilgi(Index_Bul(Bilgi, "a_id")).S_3Veri = CStr(s)
                For i = 0 To XTable.Columns.Count - 1
                    If Alan_Liste = "" Then
                        Alan_Liste = Bilgi(i).S_1Adi
                        Deger_Liste = Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                    Else
                        Alan_Liste = Alan_Liste & ", " & Bilgi(i).S_1Adi
                        Deger_Liste = Deger_Liste & ", " & Tip_Don(Bilgi(i).S_3Veri, Bilgi(i).S_2Tip)
                    End If
                Next

                SQL_Kodu = ""
                SQL_Kodu = "INSERT INTO " & tablo_adi_y & " ( "
                SQL_Kodu = SQL_Kodu & " " & Alan_Liste & " )"
                SQL_Kodu = SQL_Kodu & " Values ( "
                SQL_Kodu = SQL_Kodu & " " & Deger_Liste & " )"

                ' The INSERT names every source column of the ambar row, in the source's column
                ' order.
                zet_Islem = eyaz.eyazdll4.SQL_KOS(HB_SQL, SQL_Kodu, True)


                If zet_Islem = True Then
                    Yeni_ID = s
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Kopyala_Depo = zet_Islem


                    KB_SQLX = eyaz.eyazdll4.B_SQL
                    HB_SQLX = eyaz.eyazdll4.KUL.tfrm
                    ' The globals are switched to the target again so Ambar_stok(s) runs against
                    ' the new row's tables, then restored. Its result does not affect the return
                    ' value.
                    eyaz.eyazdll4.B_SQL = HB_SQL
                    eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm

                    Call Ambar_stok(s)

                    eyaz.eyazdll4.B_SQL = KB_SQLX
                    eyaz.eyazdll4.KUL.tfrm = HB_SQLX

                Else
                    ' Failed insert: Yeni_ID is -1, zet_Sonuc is 2, and Ambar_stok is not called.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Kopyala_Depo = zet_Islem
                End If
            End If
        End Function
    End Class

    Partial Public Class Kasa_Kopyala
        ''' <summary>
        ''' Result fields with the same meaning as in Depo_Kopyala: success flag, outcome code,
        ''' message text and resulting id.
        ''' </summary>
        Public zet_Islem As Boolean
        Public zet_Sonuc As Long
        Public zet_Bilgi As String
        Public Yeni_ID As Long
        ''' <summary>
        ''' These hold the values that Init copies into XKB_SQL and XHB_SQL.
        ''' </summary>
        Public KB_SQL As String
        Public HB_SQL As String


        ''' <summary>
        ''' Resets the outcome code, id and both SQL values; zet_Islem defaults to False.
        ''' </summary>
        Sub New()
            zet_Sonuc = 0
            Yeni_ID = 0
            KB_SQL = ""
            HB_SQL = ""
        End Sub


        ''' <summary>
        ''' Copies KB_SQL and HB_SQL as they are at call time, so assign them before calling Init.
        ''' </summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

    End Class

End Class
