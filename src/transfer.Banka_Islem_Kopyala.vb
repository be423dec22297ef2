' Copies one bank fis from the current period's nakitgc into the next period, together with the
' records it refers to and the rows that point back at it. Fisi_Yedekle first has the helper
' copiers bring over the referenced branch, cari, kasa and banks and collects their new ids, then
' runs the one block that matches Tur. Each block reads full rows on KB_SQL, takes new numbers
' from TSAY, replaces the id columns and inserts on HB_SQL. Numbering and balance updates go
' through the shared B_SQL, KUL.tper and KUL.tfrm, so these are switched to the target before each
' such call and restored right after it.
Imports eyaz

Partial Public Class transfer

#Region "ISLEM KOPYALA"
    Partial Public Class Banka_Islem_Kopyala
#Region "Transfer"
        ''' <summary>
        ''' Copies one bank fis of type Tur with a_id Id from the current period's nakitgc
        ''' (KUL.tper) into the next period's nakitgc (KUL.yper). It copies the linked rows and
        ''' applies balance updates in the target period. The outcome is left in Yeni_ID, zet_Islem,
        ''' zet_Sonuc and zet_Bilgi: 0 after a successful insert, 2 on failure and 99 when the fis
        ''' was already copied.
        ''' </summary>
        Public Function Fisi_Yedekle(ByVal Tur As Long, ByVal Id As Long) As Boolean
            ' Each new id stays 0 when this Tur does not run the matching copy step, and rows are
            ' then written with 0 in that column. For example, types 66, 85, 86, 90 and 91 never
            ' copy a cari, so their a_ref_id goes out as 0. A fis without a_sube_id likewise
            ' writes a_sube_id 0.
            Dim Yeni_Cari_Id As Long = 0
            ' Only the kasa copy for types 25 and 26 fills this. Those two blocks are also the
            ' only ones that write it, into a_ref_id of the fis and a_kasa_id of the linked kasa
            ' row.
            Dim Yeni_Kasa_Id As Long = 0
            ' Receives the copy of the fis's a_banka_id. For type 67 it comes from the second bank
            ' copier, and for any other Tur from the copier in the Else branch, so it is set on
            ' every path that gets past the helper copies.
            Dim Yeni_Banka_Id As Long = 0
            ' Set only for type 67, from the bank named in a_ref_id. Both the virman row and its
            ' type 68 partner use it.
            Dim Yeni_Islem_Banka_Id As Long = 0
            ' Written into a_sube_id of each row this method builds. It is also joined as a
            ' literal into the SELECT that creates the extra type 97 row.
            Dim Yeni_Sube_Id As Long = 0

            'tablolar
            Dim St As String = ""
            ' Scratch slots shared by every swap-and-restore step below. A saved value must be
            ' restored before the next save reuses the slot, or it is lost.
            Dim Eski_Tper As String = ""
            Dim Eski_Tfrm As String = ""

            ' Reused by every full read in a block. It first holds the fis rows (or the type 65
            ' group), then the linked rows, and each read replaces the previous table.
            Dim DT As New DataTable
            ' Holds the number of the row being built. It is reassigned before each insert, so
            ' once a linked row has been numbered it no longer holds the fis's number.
            Dim Yeni_Fis_ID As Long = 0
            ' Keeps the fis's new number after Yeni_Fis_ID moves on, so a linked row can point
            ' back at it through a_yerid. For example, if the fis gets 120 and its linked row gets
            ' 45, the linked row is written with a_id 45 and a_yerid 120.
            Dim Yeni_Ref_ID As Long = 0

            ' Alanlar and Degerler are emptied and rebuilt for each insert. Mebla holds the amount
            ' of the row built most recently, and that is the value the next balance call
            ' receives.
            Dim Alanlar As String = ""
            Dim Degerler As String = ""
            Dim Mebla As Double = 0

#Region "Fatura Basligi"
            'NAKIT GC
            St = ""
            ' a_yedekle, a_sube_id, a_ref_id, a_banka_id and a_kkt_mas are the columns read in the
            ' checks and copy steps that follow.
            St = "SELECT a_banka_id, a_id, a_islemno, a_belgeno, a_ref_id, a_tarih, " &
                "a_ack, a_tur, a_mebla, a_yer, a_yerid," &
                "  a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_yedekle,a_kkt_mas, a_sube_id"

            ' The table name is the period prefix in KUL.tper followed by "nakitgc", so whatever
            ' KUL.tper holds at this moment decides which period is read.
            St = St & " FROM " & KUL.tper & "nakitgc "
            ' Tur and Id are Long values joined directly into the SQL text, so they appear as
            ' plain numbers in the WHERE clause.
            St = St & " WHERE a_tur=" & Tur & " AND a_id=" & Id & ""
            ' This first read keeps only the columns needed to decide what to copy. The full rows
            ' are read again from Eski_Tablo further down.
            Dim fis As DataTable = SQL_TABLO(B_SQL, St, "FIS", False, False, False)

            ' A non-zero a_yedekle marks a fis that was already copied. The method stops before
            ' any write and reports the original Id in Yeni_ID rather than -1.
            If NULN(fis, 0, "a_yedekle") Then
                Yeni_ID = Id
                zet_Islem = False
                zet_Sonuc = 99
                zet_Bilgi = "Evrak Daha Önce Yedeklenmiştir."
                Return False
            End If
            ' The branch is copied before anything else so that every row written below can carry
            ' its new id. When a_sube_id is 0 nothing is copied and Yeni_Sube_Id stays 0.
            If NULN(fis, 0, "a_sube_id") Then
                ' Each helper copier below is set up the same way. KB_SQL gets the current
                ' connection B_SQL, HB_SQL gets KUL.Y_SQL, and Init runs before the copy call. The
                ' outcome is then read from zet_Islem, zet_Sonuc and Yeni_ID.
                Dim Sube_Ktp As New Sube_Kopyala
                Sube_Ktp.KB_SQL = B_SQL
                Sube_Ktp.HB_SQL = KUL.Y_SQL
                Sube_Ktp.Init()
                Sube_Ktp.Kopyala_Sube(NULN(fis, 0, "a_sube_id"))
                ' When zet_Islem is False but zet_Sonuc is 1, the copy is accepted and its Yeni_ID
                ' is still used. Any other failing result stops the whole method before anything
                ' is written to the target table.
                If Not Sube_Ktp.zet_Islem Then
                    If Sube_Ktp.zet_Sonuc <> 1 Then
                        Yeni_ID = -1
                        zet_Islem = False
                        zet_Sonuc = 2
                        ' The helper's own message is kept behind a prefix naming what was being
                        ' copied (Şube, Cari, Kasa, Virman Banka or İşlem Banka), so the caller
                        ' can tell which dependency stopped the copy.
                        zet_Bilgi = "Şube " & vbCrLf & Sube_Ktp.zet_Bilgi
                        Return False
                    End If
                    ' Both branches take the helper's Yeni_ID, so a result of 1 and a plain
                    ' success give the rows below the same new id.
                    Yeni_Sube_Id = Sube_Ktp.Yeni_ID
                Else
                    Yeni_Sube_Id = Sube_Ktp.Yeni_ID
                End If
            End If
            ' For these types a_ref_id holds a cari id, so that cari is copied first and its new
            ' id replaces the old reference in every row written below.
            If Tur = 27 Or Tur = 28 Or Tur = 74 Or Tur = 65 Then
                'cari işlemler. cari transferi yapıldığında kopyalanıyor
                Dim C_Kpyl As New Cari_Kopyala
                ' Type 65 is in this list too. Its group rows and their type 23 header therefore
                ' get the new cari in a_ref_id, and the header gets it in a_cari_id as well.
                C_Kpyl.KB_SQL = B_SQL
                C_Kpyl.HB_SQL = KUL.Y_SQL
                C_Kpyl.Init()
                ' The cari id comes from the slim first read in fis. For every Tur handled here
                ' that is the current-period row matching Tur and Id.
                C_Kpyl.Kopyala_Cari(NULN(fis, 0, "a_ref_id"))
                If Not C_Kpyl.zet_Islem Then
                    If C_Kpyl.zet_Sonuc <> 1 Then
                        Yeni_ID = -1
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = "Cari " & vbCrLf & C_Kpyl.zet_Bilgi
                        Return False
                    End If
                    Yeni_Cari_Id = C_Kpyl.Yeni_ID
                Else
                    Yeni_Cari_Id = C_Kpyl.Yeni_ID
                End If
            End If
            ' For 25 and 26 a_ref_id holds a kasa id, so the kasa is copied first for the same
            ' reason.
            If Tur = 25 Or Tur = 26 Then
                'kasa işlemleri. kasa transferi yapıldığında kopyalanıyor
                Dim K_Kpyl As New Kasa_Kopyala
                ' This branch sets only Yeni_Kasa_Id. The bank copy after it still runs for 25 and
                ' 26, as it does for every type other than 67.
                K_Kpyl.KB_SQL = B_SQL
                K_Kpyl.HB_SQL = KUL.Y_SQL
                K_Kpyl.Init()
                K_Kpyl.Kopyala_Kasa(NULN(fis, 0, "a_ref_id"))
                If Not K_Kpyl.zet_Islem Then
                    If K_Kpyl.zet_Sonuc <> 1 Then
                        Yeni_ID = -1
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = "Kasa " & vbCrLf & K_Kpyl.zet_Bilgi
                        Return False
                    End If
                    Yeni_Kasa_Id = K_Kpyl.Yeni_ID
                Else
                    Yeni_Kasa_Id = K_Kpyl.Yeni_ID
                End If
            End If

            ' A virman involves two banks, the one in a_ref_id and the one in a_banka_id. Both are
            ' copied so the two rows written below can point at their new ids.
            If Tur = 67 Then
                'virman ise banka işlemleri. banka transferi yapıldığında kopyalanıyor
                Dim BK_Kpyl As New Banka_Kopyala
                BK_Kpyl.KB_SQL = B_SQL
                BK_Kpyl.HB_SQL = KUL.Y_SQL
                BK_Kpyl.Init()
                ' The bank in a_ref_id is copied first and becomes Yeni_Islem_Banka_Id. If this
                ' fails, the method returns before the second bank is touched.
                BK_Kpyl.Kopyala_Banka(NULN(fis, 0, "a_ref_id"))
                If Not BK_Kpyl.zet_Islem Then
                    If BK_Kpyl.zet_Sonuc <> 1 Then
                        Yeni_ID = -1
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = "Virman Banka " & vbCrLf & BK_Kpyl.zet_Bilgi
                        Return False
                    End If
                    Yeni_Islem_Banka_Id = BK_Kpyl.Yeni_ID
                Else
                    Yeni_Islem_Banka_Id = BK_Kpyl.Yeni_ID
                End If

                ' A second copier instance handles the bank in a_banka_id and its result goes to
                ' Yeni_Banka_Id, so the two banks of a virman keep separate new ids.
                Dim BK_Kpyl2 As New Banka_Kopyala
                BK_Kpyl2.KB_SQL = B_SQL
                BK_Kpyl2.HB_SQL = KUL.Y_SQL
                BK_Kpyl2.Init()
                BK_Kpyl2.Kopyala_Banka(NULN(fis, 0, "a_banka_id"))
                If Not BK_Kpyl2.zet_Islem Then
                    If BK_Kpyl2.zet_Sonuc <> 1 Then
                        Yeni_ID = -1
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = "İşlem Banka " & vbCrLf & BK_Kpyl2.zet_Bilgi
                        Return False
                    End If
                    Yeni_Banka_Id = BK_Kpyl2.Yeni_ID
                Else
                    Yeni_Banka_Id = BK_Kpyl2.Yeni_ID
                End If
            Else
                ' Every type except 67 needs only the bank in a_banka_id.
                Dim BK_Kpyl As New Banka_Kopyala
                BK_Kpyl.KB_SQL = B_SQL
                BK_Kpyl.HB_SQL = KUL.Y_SQL
                BK_Kpyl.Init()
                ' This branch also runs for type 65 and for the cari and kasa types, so every Tur
                ' except 67 gets a_banka_id copied here. Type 67 copied it above.
                BK_Kpyl.Kopyala_Banka(NULN(fis, 0, "a_banka_id"))
                If Not BK_Kpyl.zet_Islem Then
                    If BK_Kpyl.zet_Sonuc <> 1 Then
                        Yeni_ID = -1
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = "İşlem Banka " & vbCrLf & BK_Kpyl.zet_Bilgi
                        Return False
                    End If
                    Yeni_Banka_Id = BK_Kpyl.Yeni_ID
                Else
                    Yeni_Banka_Id = BK_Kpyl.Yeni_ID
                End If
            End If

            ' Eski_Tablo is the current period's table and Yeni_Tablo the next period's. Every
            ' read uses the first and every insert the second.
            Dim Eski_Tablo As String = KUL.tper & "nakitgc"
            ' KUL.yper is the next period's prefix. Yeni_Tablo, the numbering swaps and the
            ' a_kkt_mas UPDATE all take it.
            Dim Yeni_Tablo As String = KUL.yper & "nakitgc"

            ' Type 65 is copied as a group. First every type 65 row sharing this fis's a_kkt_mas,
            ' then the type 23 header whose a_id equals that a_kkt_mas, then the rows are relinked
            ' to the header's new number.
            If Tur = 65 Then
                ' Select * returns every column of the source table, and each column name goes
                ' into the INSERT list unchanged. The target table must therefore accept all of
                ' those names.
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_tur = " & Tur & " AND a_kkt_mas = " & NULN(fis, 0, "a_kkt_mas") & ""
                ' Full rows are read on KB_SQL, while the slim first read used B_SQL.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)
                ' No rows means the group disappeared from the current period after the fis was
                ' read. Nothing has been written to the target yet at this point.
                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If

                ' Mevcut_Bilgiler describes the group row and Yedek_Bilgiler its linked type 66
                ' row, so building the second leaves the first untouched within a pass.
                Dim Mevcut_Bilgiler() As Bilgi_Deger
                Dim Yedek_Bilgiler() As Bilgi_Deger
                ' Each pass handles one group row. It numbers the row, replaces its ids, inserts
                ' it, may add a type 97 row and a type 66 row, and then changes the bank balance.
                For i As Integer = 0 To DT.Rows.Count - 1
                    ' Numbering reads from whatever B_SQL and KUL.tper point at, so both are
                    ' pointed at the target period for the duration of the MAX_FIS_BANKA call.
                    ' Eski_Tper keeps the current B_SQL and Eski_Tfrm keeps the current KUL.tper.
                    ' Both must be restored before the next query against the current period, or
                    ' that query would run on the target period instead.
                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tper
                    ' The swap runs on every pass and is undone right after numbering, before this
                    ' pass runs any other query.
                    B_SQL = HB_SQL
                    KUL.tper = KUL.yper

                    ' This runs once per row, so every copied type 65 row gets its own new number.
                    ' Yeni_Ref_ID is overwritten on each pass. After the loop it holds the last
                    ' row's number, and that value is written into the header's a_yerid further
                    ' down.
                    Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(Tur, 1)

                    Yeni_Ref_ID = Yeni_Fis_ID

                    ' Restoring here keeps the later SQL_TABLO call for linked type 66 rows on the
                    ' current period's table, because that query is built from KUL.tper.
                    B_SQL = Eski_Tper
                    KUL.tper = Eski_Tfrm

                    ' ReDim drops the previous row's values so nothing carries over between rows.
                    ' Temizle then clears the fresh entries.
                    ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                    Temizle(Mevcut_Bilgiler)

                    ' For each column this keeps the name, the .NET type name and the value.
                    ' Tip_Don later uses the type name to write the value back as an SQL literal.
                    For j As Integer = 0 To DT.Columns.Count - 1
                        Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                        Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                        Mevcut_Bilgiler(j).S_3Veri = NULA(DT, i, DT.Columns(j).ColumnName)
                    Next

                    'Sube Id değişir
                    Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                    ' On the fis row itself, a_yerid is set to the row's own new id, just like
                    ' a_id.
                    Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                    ' Every row of the group gets the same copied cari in a_ref_id.
                    Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                    ' a_banka_id and a_sube_id take the ids from the helper copies. The remaining
                    ' columns keep their source values, apart from those set just above.
                    Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                    Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                    ' Val reads only up to the first character that cannot be part of a number.
                    ' For example "1250.50" gives 1250.5. The result is the amount passed to the
                    ' balance update.
                    Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                    ' Both strings must start empty, because the column loop decides whether to
                    ' add a comma by checking whether Alanlar is still empty.
                    Alanlar = ""
                    Degerler = ""
                    ' Column names and values are appended in the same order, so each position in
                    ' Alanlar matches the same position in Degerler. With columns a_tur and a_id,
                    ' Alanlar becomes "a_tur, a_id" with the two values listed in that order.
                    For j As Integer = 0 To DT.Columns.Count - 1
                        ' The first column goes in with no leading comma, and each later one is
                        ' preceded by ", ". The value list is built the same way in the same pass.
                        If Alanlar = "" Then
                            Alanlar = Mevcut_Bilgiler(j).S_1Adi
                            Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                        Else
                            Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                            Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                        End If
                    Next

                    ' The finished statement reads INSERT INTO target ( columns ) Values ( values
                    ' ), with each value written as Tip_Don returned it.
                    St = ""
                    St = "INSERT INTO " & Yeni_Tablo & " ( "
                    St = St & " " & Alanlar
                    St = St & " )"
                    St = St & " Values ( "
                    St = St & " " & Degerler
                    St = St & " )"

                    ' The insert runs on HB_SQL, the target period's connection. KB_SQL is used
                    ' only for reading.
                    zet_Islem = SQL_KOS(HB_SQL, St, True)

                    ' zet_Islem holds this row's insert result, and the rest of the pass runs only
                    ' when it succeeded.
                    If zet_Islem Then
                        Yeni_ID = Yeni_Fis_ID
                        zet_Sonuc = 0
                        zet_Bilgi = "Kayıt Başarı İle Eklendi."
                        ' Assigning to the function name sets the value returned at the end. It is
                        ' set again on each pass, so after the loop it reflects the last row
                        ' unless the header steps below overwrite it.
                        Fisi_Yedekle = zet_Islem
                        ' The extra type 97 row and the type 66 copy happen only when the source
                        ' row's a_bloke is 0.
                        If NULN(DT, i, "a_bloke") = 0 Then

                            ' A new table is created on each pass, so linked rows found for an
                            ' earlier group row cannot be reused.
                            Dim Yedekle_Ekleme_Tablosu As DataTable = New DataTable

                            St = ""
                            St = "INSERT INTO " & Yeni_Tablo & ""
                            St = St & " ("
                            ' This INSERT ... SELECT maps columns by position, not by name. Both
                            ' lists hold 35 entries in matching order, so adding a column means
                            ' adding it to both at the same place.
                            St = St & "a_tur, a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno," &
                                " a_ref_id, a_tarih, A_ACK, a_mebla, a_odenen, a_yer, a_yerid, a_yertur,"
                            St = St & "a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, " &
                                "a_bloke, a_did, a_dtut, a_dkur, a_vtarih, a_masmer, a_masyer, a_tektal, a_taksay, a_sube_id"
                            St = St & " )"

                            ' This builds a type 97 row from target-table rows that match the
                            ' Tur and the new number of the row just inserted. Its a_tarih is taken from a_vtarih, a_bloke is
                            ' forced to 0 and a_sube_id is set to the new branch. Every other
                            ' column is carried over as it stands.
                            St = St & " SELECT " & " 97 As a_tur, a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, " &
                                "a_personel_id, a_islemno, a_belgeno, a_ref_id, a_vtarih AS a_tarih, a_ack, a_mebla, " &
                                "a_odenen, a_yer, a_yerid, a_yertur, "

                            St = St & " a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime," &
                                 " 0 As a_bloke, a_did, a_dtut, a_dkur, a_vtarih, a_masmer, a_masyer, a_tektal, " &
                                "a_taksay, " & Yeni_Sube_Id & " as a_sube_id"

                            ' The SELECT reads from Yeni_Tablo, so the type 97 row is built from
                            ' the row just inserted and already carries its new a_id and its new
                            ' cari, bank and branch ids.
                            St = St & " FROM " & Yeni_Tablo

                            ' Tur is 65 here and Yeni_Fis_ID is the number just given, so exactly
                            ' the copied row is matched. The type 97 row takes the same a_id.
                            St = St & " WHERE (a_tur = " & Tur & ") AND (a_id = " & Yeni_Fis_ID & ")"
                            ' The outcome of this call is not kept, so zet_Islem still describes
                            ' the type 65 insert.
                            SQL_KOS(HB_SQL, St, True)

                            St = ""
                            ' This list also has mf_tur, mf_id, a_tip, a_cka and a_ckasa_id, which
                            ' the type 97 statement does not carry. Each column read here becomes
                            ' a column of the type 66 insert below.
                            St = "SELECT a_tur, a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, " &
                            "a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, a_yertur, "

                            St = St & " a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime," &
                            " a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_cka, a_ckasa_id," &
                            " a_masmer, a_masyer, a_tektal, a_taksay, a_sube_id"

                            ' KUL.tper points at the current period again at this point, so this
                            ' reads the source side.
                            St = St & " FROM " & KUL.tper & "nakitgc"
                            ' Linked type 66 rows are found by a_yertur and a_yerid pointing back
                            ' at this fis in the current period.
                            St = St & " WHERE (a_tur = 66) AND (a_yertur = " & Tur & ") AND (a_yerid = " & Id & ")"
                            ' This SQL_TABLO call passes no connection argument, unlike the reads
                            ' above that pass KB_SQL.
                            Yedekle_Ekleme_Tablosu = SQL_TABLO(St, "T", False, False, False)

                            ' Any non-zero count counts as True. If there are several linked type
                            ' 66 rows, only row 0 is copied.
                            If Yedekle_Ekleme_Tablosu.Rows.Count Then
                                Eski_Tper = B_SQL
                                Eski_Tfrm = KUL.tper
                                B_SQL = HB_SQL
                                KUL.tper = KUL.yper

                                ' The linked type 66 row gets its own number from the type 66
                                ' sequence in the target period. That number also becomes its
                                ' a_yerid.
                                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(66, 1)
                                ' This also overwrites Yeni_Ref_ID. If the last group row has a
                                ' linked type 66 row that gets copied, the header's a_yerid after
                                ' the loop receives this type 66 number.
                                Yeni_Ref_ID = Yeni_Fis_ID

                                B_SQL = Eski_Tper
                                KUL.tper = Eski_Tfrm

                                ' The array is sized to the columns listed in the SELECT above.
                                ReDim Yedek_Bilgiler(Yedekle_Ekleme_Tablosu.Columns.Count - 1)
                                Temizle(Yedek_Bilgiler)

                                For j As Integer = 0 To Yedekle_Ekleme_Tablosu.Columns.Count - 1
                                    Yedek_Bilgiler(j).S_1Adi = Yedekle_Ekleme_Tablosu.Columns(j).ColumnName
                                    Yedek_Bilgiler(j).S_2Tip = Yedekle_Ekleme_Tablosu.Columns(j).DataType.Name
                                    ' Only row 0 of the linked table is read, matching the one
                                    ' number taken above.
                                    Yedek_Bilgiler(j).S_3Veri = NULA(Yedekle_Ekleme_Tablosu, 0, Yedekle_Ekleme_Tablosu.Columns(j).ColumnName)
                                Next

                                'Sube Id değişir
                                Yedek_Bilgiler(Index_Bul(Yedek_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID  'yeni satır için id
                                Yedek_Bilgiler(Index_Bul(Yedek_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                                ' The linked type 66 row gets the same new cari, bank and branch
                                ' ids as the group row it belongs to.
                                Yedek_Bilgiler(Index_Bul(Yedek_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                                Yedek_Bilgiler(Index_Bul(Yedek_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                                Yedek_Bilgiler(Index_Bul(Yedek_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                                ' Mebla now holds the type 66 row's amount. The balance update
                                ' after this block uses that amount when a linked row was copied,
                                ' and the group row's amount otherwise.
                                Mebla = Val(Yedek_Bilgiler(Index_Bul(Yedek_Bilgiler, "a_mebla")).S_3Veri)
                                Alanlar = ""
                                Degerler = ""
                                For j As Integer = 0 To Yedekle_Ekleme_Tablosu.Columns.Count - 1

                                    If Alanlar = "" Then
                                        Alanlar = Yedek_Bilgiler(j).S_1Adi
                                        Degerler = Tip_Don(Yedek_Bilgiler(j).S_3Veri, Yedek_Bilgiler(j).S_2Tip)
                                    Else
                                        Alanlar = Alanlar & ", " & Yedek_Bilgiler(j).S_1Adi
                                        Degerler = Degerler & ", " & Tip_Don(Yedek_Bilgiler(j).S_3Veri, Yedek_Bilgiler(j).S_2Tip)
                                    End If
                                Next

                                St = ""
                                St = "INSERT INTO " & Yeni_Tablo & " ( "
                                St = St & " " & Alanlar
                                St = St & " )"
                                St = St & " Values ( "
                                St = St & " " & Degerler
                                St = St & " )"

                                ' The outcome is not kept, so Yeni_ID and zet_Islem still describe
                                ' the type 65 insert.
                                SQL_KOS(HB_SQL, St, True)

                            End If

                        End If

                        ' Balance updates go through KUL.tfrm rather than KUL.tper, so here
                        ' KUL.tfrm is the setting that is swapped to the target's yfrm. Eski_Tfrm
                        ' now keeps KUL.tfrm, and it is restored right after banka_guncelle.
                        Eski_Tper = B_SQL
                        Eski_Tfrm = KUL.tfrm
                        B_SQL = HB_SQL
                        KUL.tfrm = KUL.yfrm

                        ' The bank balance is updated only after a successful insert, using the
                        ' amount of the row just copied.
                        BG.banka_guncelle(Yeni_Banka_Id, Mebla, "B+")

                        ' Restored before the next pass, which swaps B_SQL again for its
                        ' numbering.
                        B_SQL = Eski_Tper
                        KUL.tfrm = Eski_Tfrm
                    Else
                        ' The loop goes on after a failed row. A later successful row sets
                        ' zet_Islem, Yeni_ID and the return value back to success, and the failed
                        ' row is simply missing from the target.
                        Yeni_ID = -1
                        zet_Sonuc = 2
                        zet_Bilgi = "SQL ekleme işlemi başarısız."
                        Fisi_Yedekle = zet_Islem

                    End If
                Next

                ' The header is read on KB_SQL from the current period's table, the same as the
                ' group rows.
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                ' The group header is the type 23 row whose a_id is the a_kkt_mas value read at
                ' the start. If it is missing, the method returns False, but the type 65 rows
                ' inserted above stay in the target table.
                St = St & "  Where a_tur = 23 AND a_id = " & NULN(fis, 0, "a_kkt_mas")
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)
                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If

                ' The swap covers only the MAX_FIS_CH call and is undone right after it.
                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' The header is numbered by MAX_FIS_CH using the header row's own a_tur, not by
                ' MAX_FIS_BANKA as the bank rows are.
                Yeni_Fis_ID = TSAY.MAX_FIS_CH(NULN(DT, 0, "a_tur"), 1)

                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                ' The header goes through the same name, type and value arrays as the group rows,
                ' using row 0 of DT.
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                ' The header's a_banka_id and a_sube_id keep their source values. Unlike on the
                ' group rows, only a_id, a_yerid, a_ref_id and a_cari_id are replaced here.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                ' The header's a_yerid takes Yeni_Ref_ID, which at this point is the number given
                ' to the last type 65 row copied in the loop.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Ref_ID
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                ' Both a_ref_id and a_cari_id of the header point at the cari copied at the start,
                ' and that cari's balance is updated with the header amount.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_cari_id")).S_3Veri = Yeni_Cari_Id
                ' Mebla becomes the header's amount, and cari_guncelle uses it below.
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' The header insert also runs on HB_SQL. If it fails, the group rows stay in the
                ' target and the a_kkt_mas UPDATE is skipped.
                zet_Islem = SQL_KOS(HB_SQL, St, True)

                If zet_Islem Then
                    ' The type 65 rows copied in the loop above still carry the old a_kkt_mas.
                    ' This update points them at the header's new number in the target table. It
                    ' must run after the header insert, and it matches on the old value. Any other
                    ' type 65 row already in the target with that same old value is changed too.
                    St = "UPDATE  " & KUL.yper & "nakitgc"
                    St = St & " SET"
                    St = St & " a_kkt_mas =" & Yeni_Fis_ID
                    St = St & "  Where a_tur = 65 AND a_kkt_mas = " & NULN(fis, 0, "a_kkt_mas")
                    ' This UPDATE runs on HB_SQL against the next period's table, and its outcome
                    ' is not kept.
                    SQL_KOS(HB_SQL, St, False)

                    ' The same KUL.tfrm swap as for the bank updates, so cari_guncelle works on
                    ' the target.
                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    ' The cari gets "A+" with the header amount, while each successfully inserted
                    ' group row changed the bank balance with "B+".
                    BG.cari_guncelle(Yeni_Cari_Id, Mebla, "A+")

                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm

                    ' After a successful type 65 copy the caller gets the header's new number in
                    ' Yeni_ID, not the number of any type 65 row.
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem
                Else
                    ' The group rows and their bank changes stay in the target, and with no other
                    ' block matching Tur 65, the method returns False at the end.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If
            End If
#End Region

            ' Each Tur block tests a different value, so at most one runs per call. Type 27 copies
            ' the fis, changes the bank balance, then copies one linked row that points back at it
            ' with a different type.
            If Tur = 27 Then

                ' The full fis row is read again on KB_SQL by Tur and Id.
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)
                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If


                ' The fis is numbered in the target period's bank sequence for its own Tur, and
                ' Yeni_Ref_ID keeps that number for the linked row.
                Eski_Tper = B_SQL
                ' Eski_Tfrm saves KUL.tper here, because numbering reads KUL.tper. The balance
                ' swap further down saves KUL.tfrm in the same variable.
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(Tur, 1)

                Yeni_Ref_ID = Yeni_Fis_ID

                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                ' Dim inside an If block limits the array to that block, which is why each Tur
                ' block declares its own.
                Dim Mevcut_Bilgiler() As Bilgi_Deger
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                'Sube Id değişir
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                ' On the fis itself, a_yerid is its own new number.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                ' For type 27, a_ref_id takes the copied cari.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                ' The copied fis points at the new cari through a_ref_id and at the new bank
                ' through a_banka_id.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                ' Mebla is read from a_mebla only, so reading it before a_sube_id is replaced
                ' changes nothing.
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1

                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' The fis insert is the first write of this block. A failure returns below, before
                ' any balance change or linked-row read.
                zet_Islem = SQL_KOS(HB_SQL, St, True)
                If zet_Islem Then
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    ' The balance is changed right after the fis insert, before the linked row is
                    ' looked up.
                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    ' The bank in a_banka_id gets "B+" with the fis amount.
                    BG.banka_guncelle(Yeni_Banka_Id, Mebla, "B+")

                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm

                Else
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                    ' Whatever the helper copiers wrote at the start is not undone by this return.
                    Return False
                End If

                ' Linked rows are those whose a_yertur and a_yerid point at this fis but whose
                ' type differs from Tur. Only the first such row (index 0) is copied.
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_yertur = " & Tur & " AND a_yerid = " & Id & " AND a_tur  <> " & Tur & ""
                ' The search runs on the source table with the old Id, because the target copy has
                ' a different number.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                ' By this point the fis itself is already in the target table and its bank balance
                ' is already updated. Returning here leaves both in place.
                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If

                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' The linked row is numbered by MAX_FIS_CH with its own a_tur, since it is a cari
                ' row and not a bank row.
                Yeni_Fis_ID = TSAY.MAX_FIS_CH(NULN(DT, 0, "a_tur"), 1)

                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                ' Row 0 of DT now holds the linked row rather than the fis.
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                ' Yeni_Ref_ID still holds the fis's new number, so the copied linked row points
                ' back at the copied fis. It must be read before Yeni_Fis_ID is reassigned above,
                ' which is why it was saved earlier.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Ref_ID
                ' The linked row gets the new cari in both a_ref_id and a_cari_id. Its a_banka_id
                ' is not replaced, so it keeps the source value.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_cari_id")).S_3Veri = Yeni_Cari_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                ' Mebla now holds the linked row's amount, not the fis amount.
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' If this insert fails, the fis and its bank change stay in the target.
                zet_Islem = SQL_KOS(HB_SQL, St, True)
                If zet_Islem Then

                    ' This time Eski_Tfrm saves KUL.tfrm, because the balance helpers go through
                    ' KUL.tfrm rather than KUL.tper.
                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm

                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    ' The linked cari row's balance update uses the linked row's own amount, which
                    ' was read into Mebla just above.
                    BG.cari_guncelle(Yeni_Cari_Id, Mebla, "A+")

                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm

                    ' For type 27 the caller gets the linked row's new number in Yeni_ID, not the
                    ' fis's, because Yeni_Fis_ID was reassigned for the linked row.
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem


                Else
                    ' The return value becomes False even though the fis row itself has been
                    ' copied.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If
            End If


            ' Types 28 and 74 follow the same two steps as 27, with two differences. Both the cari
            ' and the bank balance change after the fis insert, and the linked row gets no balance
            ' call.
            If Tur = 28 Or Tur = 74 Then
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                ' The full fis row is read on KB_SQL by Tur and Id. A missing row returns before
                ' anything is written to the target.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)
                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If


                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' Tur is passed, so 28 and 74 are each numbered in their own sequence.
                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(Tur, 1)

                Yeni_Ref_ID = Yeni_Fis_ID

                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                Dim Mevcut_Bilgiler() As Bilgi_Deger
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                'Sube Id değişir
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                ' As for type 27, a_ref_id takes the new cari and a_banka_id the new bank.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1

                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' A failure returns at once below, so the balances change only after a successful
                ' fis insert.
                zet_Islem = SQL_KOS(HB_SQL, St, True)
                If zet_Islem Then
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    ' This swap saves KUL.tfrm in Eski_Tfrm. The numbering swap above saved
                    ' KUL.tper there and was already restored.
                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm

                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    ' For 28 and 74 the cari gets "B+" and the bank "A+", the reverse of type 27.
                    ' There the bank gets "B+" and the linked cari row "A+".
                    BG.cari_guncelle(Yeni_Cari_Id, Mebla, "B+")

                    ' The bank gets "A+" with the same fis amount that the cari received.
                    BG.banka_guncelle(Yeni_Banka_Id, Mebla, "A+")

                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm

                Else
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                    ' Returns before the linked row is looked up.
                    Return False
                End If


                St = "Select * "
                St = St & "  From " & Eski_Tablo
                ' Same rule as for 27: the linked row points back through a_yertur and a_yerid and
                ' has a different type.
                St = St & "  Where a_yertur = " & Tur & " AND a_yerid = " & Id & " AND a_tur  <> " & Tur & ""
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                ' At this point the fis and both balance changes are already in the target.
                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If

                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' The linked row is numbered by MAX_FIS_CH with its own a_tur, as for type 27.
                Yeni_Fis_ID = TSAY.MAX_FIS_CH(NULN(DT, 0, "a_tur"), 1)

                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                ' Points back through Yeni_Ref_ID at the copied fis.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Ref_ID
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                ' The new cari goes into a_cari_id as well as a_ref_id. a_banka_id keeps its
                ' source value.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_cari_id")).S_3Veri = Yeni_Cari_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)

                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' A successful insert here only sets the result fields, because for these types
                ' the balances changed after the fis insert.
                zet_Islem = SQL_KOS(HB_SQL, St, True)
                If zet_Islem Then
                    ' As for 27, the caller gets the linked row's number.
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem
                Else
                    ' The fis and both balance changes stay in the target, and the method returns
                    ' False at the end.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If
            End If

            ' The virman block copies the type 67 row and its type 68 partner. Both bank balances
            ' change only after the partner is in the target.
            If Tur = 67 Then
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                ' The full virman row is read on KB_SQL by Tur and Id. A missing row returns
                ' before anything is written.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)
                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If


                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' The virman is numbered in its own type 67 sequence, and Yeni_Ref_ID keeps that
                ' number for the partner's a_yerid.
                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(Tur, 1)

                Yeni_Ref_ID = Yeni_Fis_ID

                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                Dim Mevcut_Bilgiler() As Bilgi_Deger
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                'Sube Id değişir
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                ' On the virman row itself, a_yerid is its own new number.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                ' On the virman row, a_banka_id takes the bank from the fis's a_banka_id, and
                ' a_ref_id takes the other bank from a_ref_id.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Islem_Banka_Id
                ' The branch id from the helper copy replaces the source a_sube_id.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id

                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' A failure returns below, so no bank balance changes and the partner is not
                ' looked up.
                zet_Islem = SQL_KOS(HB_SQL, St, True)

                If zet_Islem Then
                    ' Yeni_ID holds the type 67 number for now. It is replaced at the end of this
                    ' block, by the type 68 number on success or by -1 otherwise.
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem
                Else
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                    ' Returns before the partner is looked up.
                    Return False
                End If

                St = "Select * "
                St = St & "  From " & Eski_Tablo
                ' The other side of a virman is the single type 68 row that points back at this
                ' fis.
                St = St & "  Where a_yertur = " & Tur & " AND a_yerid = " & Id & " AND a_tur  = " & 68 & ""
                ' The partner is searched for in the source table using the old Id.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                ' No bank balance has changed yet at this point, so returning here leaves the type
                ' 67 row in the target with both balances untouched.
                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If
                ' The swap covers only the type 68 numbering.
                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' The type 68 row is numbered from its own sequence with MAX_FIS_BANKA(68).
                ' Yeni_Ref_ID is left alone, so a_yerid below still gets the type 67 row's new
                ' number.
                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(68, 1)
                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                ' Row 0 of DT now holds the type 68 partner.
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                ' The partner gets its own new number from the type 68 sequence.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Ref_ID
                ' Both bank columns of the type 68 row point at the bank copied from the fis's
                ' a_ref_id.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Islem_Banka_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Islem_Banka_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                ' Both balance calls below use this type 68 amount, because the virman row's
                ' amount read earlier is overwritten here.
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' Only a successful partner insert leads to the two balance updates.
                zet_Islem = SQL_KOS(HB_SQL, St, True)

                If zet_Islem Then

                    ' Eski_Tfrm now saves KUL.tfrm for the two balance calls.
                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    ' The bank from a_ref_id gets "B+" and the bank from a_banka_id gets "A+".
                    ' Both use the amount of the type 68 row.
                    BG.banka_guncelle(Yeni_Islem_Banka_Id, Mebla, "B+")

                    BG.banka_guncelle(Yeni_Banka_Id, Mebla, "A+")

                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm

                    ' After a full virman copy, the caller gets the type 68 partner's number in
                    ' Yeni_ID.
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem
                Else
                    ' The type 67 row stays in the target with no balance change, and the method
                    ' returns False at the end.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If


            End If


            ' Type 26 copies the fis, changes the kasa and bank balances, then copies one linked
            ' row that points back at it. That row is numbered from the kasa sequence.
            If Tur = 26 Then
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                ' The full fis row is read on KB_SQL by Tur and Id.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                ' Nothing has been written to the target by this block yet.
                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If


                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' The fis is numbered in the target's type 26 bank sequence, and Yeni_Ref_ID keeps
                ' that number for the linked row.
                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(Tur, 1)
                Yeni_Ref_ID = Yeni_Fis_ID
                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                Dim Mevcut_Bilgiler() As Bilgi_Deger
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                ' For kasa types a_ref_id takes the new kasa id rather than a cari id.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Kasa_Id
                ' a_banka_id takes the copied bank, as on the other bank fis types.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                ' Mebla holds the fis amount, which both balance calls below use.
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' A failure returns below, before any balance change.
                zet_Islem = SQL_KOS(HB_SQL, St, True)
                If zet_Islem Then
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    ' Eski_Tfrm saves KUL.tfrm for the two balance calls.
                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    ' For type 26 the kasa gets "A+" and the bank "B+". Type 25 applies the same
                    ' pair the other way round.
                    BG.kasa_guncelle(Yeni_Kasa_Id, Mebla, "A+")

                    ' The bank gets "B+" with the same amount the kasa received.
                    BG.banka_guncelle(Yeni_Banka_Id, Mebla, "B+")

                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm

                Else
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                    ' Returns before the linked row is looked up.
                    Return False
                End If


                St = "Select * "
                St = St & "  From " & Eski_Tablo
                ' Same linked-row rule as the cari types: a_yertur and a_yerid point at this fis
                ' and the type differs.
                St = St & "  Where a_yertur = " & Tur & " AND a_yerid = " & Id & " AND a_tur  <> " & Tur & ""
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                ' Returning here leaves the fis and both balance changes in the target.
                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If

                ' Eski_Tfrm goes back to saving KUL.tper for the kasa numbering.
                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' Linked kasa rows are numbered from the kasa sequence with their own a_tur, not
                ' from the bank sequence.
                Yeni_Fis_ID = TSAY.MAX_FIS_KASA(NULN(DT, 0, "a_tur"), 1)

                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                ' The linked row points back at the copied fis through Yeni_Ref_ID.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Ref_ID
                ' The linked kasa row points at the copied kasa and carries no bank id in the
                ' target.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_kasa_id")).S_3Veri = Yeni_Kasa_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = 0 'mutlaka
                ' The linked row's amount is read but no balance call follows, since the kasa and
                ' bank already changed after the fis insert.
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' A successful insert here only sets the result fields.
                zet_Islem = SQL_KOS(HB_SQL, St, True)

                If zet_Islem Then
                    ' The caller gets the linked kasa row's number in Yeni_ID.
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem
                Else
                    ' The fis and both balance changes stay in the target.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If


            End If

            ' Type 25 follows the same steps as type 26, with the balance directions reversed: the
            ' kasa gets "B+" and the bank gets "A+".
            If Tur = 25 Then
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                ' The full fis row is read on KB_SQL. A missing row returns before anything is
                ' written.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If


                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' The fis is numbered in the target's type 25 bank sequence, and Yeni_Ref_ID keeps
                ' that number.
                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(Tur, 1)
                Yeni_Ref_ID = Yeni_Fis_ID
                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                Dim Mevcut_Bilgiler() As Bilgi_Deger
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                ' For type 25, a_ref_id takes the new kasa id, as for type 26.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Kasa_Id
                ' a_banka_id takes the copied bank.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' A failure returns below, before any balance change.
                zet_Islem = SQL_KOS(HB_SQL, St, True)
                If zet_Islem Then
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    ' The kasa gets "B+" with the fis amount.
                    BG.kasa_guncelle(Yeni_Kasa_Id, Mebla, "B+")

                    ' The bank gets "A+" with the same amount.
                    BG.banka_guncelle(Yeni_Banka_Id, Mebla, "A+")
                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm

                Else
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                    ' Returns before the linked row is looked up.
                    Return False
                End If

                St = "Select * "
                St = St & "  From " & Eski_Tablo
                ' The search runs on the source table with the old Id.
                St = St & "  Where a_yertur = " & Tur & " AND a_yerid = " & Id & " AND a_tur  <> " & Tur & ""
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                ' The fis and both balance changes are already in the target here.
                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If

                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' As for type 26, the linked row is numbered from the kasa sequence using its own
                ' a_tur.
                Yeni_Fis_ID = TSAY.MAX_FIS_KASA(NULN(DT, 0, "a_tur"), 1)

                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                ' The linked kasa row's a_yerid points back at the copied type 25 fis through
                ' Yeni_Ref_ID.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Ref_ID
                ' The linked row points at the copied kasa.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_kasa_id")).S_3Veri = Yeni_Kasa_Id
                ' a_banka_id is forced to 0 on the linked kasa row, as for type 26.
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = 0 'mutlaka
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' A successful insert only sets the result fields, and no further balance change
                ' follows.
                zet_Islem = SQL_KOS(HB_SQL, St, True)
                If zet_Islem Then
                    ' The caller gets the linked kasa row's number.
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem
                Else
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If


            End If


            ' Handles a type 66 fis copied on its own. Type 66 rows linked to a type 65 group
            ' never reach this block, because that call has Tur 65 and copies them inside the
            ' group block.
            If Tur = 66 Then
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                ' The full row is read on KB_SQL by Tur and Id.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If

                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' Uses the target's type 66 sequence, the same one the group block uses for linked
                ' type 66 rows.
                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(Tur, 1)
                Yeni_Ref_ID = Yeni_Fis_ID
                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                Dim Mevcut_Bilgiler() As Bilgi_Deger
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' Only a successful insert leads to the bank update.
                zet_Islem = SQL_KOS(HB_SQL, St, True)

                If zet_Islem Then
                    ' Yeni_ID is the new type 66 number, since no linked row follows.
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    ' Type 66 has no linked row to copy. Only the fis itself and the bank balance
                    ' are written.
                    BG.banka_guncelle(Yeni_Banka_Id, Mebla, "A+")
                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm
                Else
                    ' Nothing else is written for this fis after a failed insert.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If


            End If


            ' Type 85 copies a single row, with no linked rows, and changes the bank balance with
            ' "B+".
            If Tur = 85 Then
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                ' The full row is read on KB_SQL by Tur and Id.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If

                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' Numbered in the target's type 85 sequence.
                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(Tur, 1)
                Yeni_Ref_ID = Yeni_Fis_ID
                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                Dim Mevcut_Bilgiler() As Bilgi_Deger
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' Only a successful insert leads to the bank update.
                zet_Islem = SQL_KOS(HB_SQL, St, True)

                If zet_Islem Then
                    ' Yeni_ID is the new type 85 number.
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    ' Type 85 applies "B+" and type 86 applies "A+" to the bank, and neither
                    ' copies linked rows.
                    BG.banka_guncelle(Yeni_Banka_Id, Mebla, "B+")
                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm
                Else
                    ' Nothing else is written for this fis after a failed insert.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If


            End If


            ' Type 86 copies a single row, with no linked rows, and changes the bank balance with
            ' "A+".
            If Tur = 86 Then
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                ' The full row is read on KB_SQL by Tur and Id.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If

                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' Numbered in the target's type 86 sequence.
                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(Tur, 1)
                Yeni_Ref_ID = Yeni_Fis_ID
                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                Dim Mevcut_Bilgiler() As Bilgi_Deger
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' Only a successful insert leads to the bank update.
                zet_Islem = SQL_KOS(HB_SQL, St, True)
                If zet_Islem Then
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    BG.banka_guncelle(Yeni_Banka_Id, Mebla, "A+")

                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm
                Else
                    ' Nothing else is written for this fis after a failed insert.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If


            End If


            ' Type 91 copies a single row, and parameter 101 decides whether its ledger link
            ' a_hplan_id is cleared or copied through Muhasebe_Kopyala.
            If Tur = 91 Then
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                ' The full row is read on KB_SQL by Tur and Id.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If

                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' The row number is taken here, before the ledger step, so a ledger failure below
                ' stops the method after MAX_FIS_BANKA has already run for this Tur.
                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(Tur, 1)
                Yeni_Ref_ID = Yeni_Fis_ID
                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                Dim Mevcut_Bilgiler() As Bilgi_Deger
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)
                ' When parameter 101 is 0, the ledger link is cleared instead of copied, so the
                ' target row is written with a_hplan_id 0.
                If Val(Parametre(-1, "101")) = 0 Then
                    ' The "0" text goes to Tip_Don with the column's own type name, like any other
                    ' value.
                    Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_hplan_id")).S_3Veri = "0"
                Else
                    ' Unlike the other helper copiers, this instance gets no KB_SQL or HB_SQL
                    ' before Init.
                    Dim Yeni_Hesap_Plan As New Muhasebe_Kopyala
                    Yeni_Hesap_Plan.Init()
                    ' a_hplan_id must hold a whole number here, because CLng throws on any other
                    ' text.
                    Yeni_Hesap_Plan.Kopyala_Hesap(CLng(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_hplan_id")).S_3Veri), "")
                    ' A Yeni_ID of 0 from Muhasebe_Kopyala means the ledger account was not
                    ' copied. The method stops before the insert, reports Yeni_ID as 0 rather than
                    ' -1 and passes on that class's message.
                    If Yeni_Hesap_Plan.Yeni_ID = 0 Then
                        Yeni_ID = Yeni_Hesap_Plan.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = Yeni_Hesap_Plan.zet_Bilgi
                        Return False
                    End If
                    ' On success, a_hplan_id takes the copied account's new id.
                    Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_hplan_id")).S_3Veri = Yeni_Hesap_Plan.Yeni_ID
                End If
                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' Only a successful insert leads to the bank update.
                zet_Islem = SQL_KOS(HB_SQL, St, True)
                If zet_Islem Then
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    ' The bank gets "A+" with this row's amount.
                    BG.banka_guncelle(Yeni_Banka_Id, Mebla, "A+")
                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm
                Else
                    ' Nothing else is written for this fis after a failed insert.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If


            End If


            ' Type 90 is handled the same way as type 91, including the parameter 101 ledger step.
            ' The only difference is that the bank gets "B+".
            If Tur = 90 Then
                St = "Select * "
                St = St & "  From " & Eski_Tablo
                St = St & "  Where a_tur = " & Tur & " AND a_id = " & Id & ""
                ' The full row is read on KB_SQL by Tur and Id.
                DT = SQL_TABLO(KB_SQL, St, "tablo", False, False, False)

                If DT.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id
                    Return False
                End If

                Eski_Tper = B_SQL
                Eski_Tfrm = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper

                ' As for type 91, the number is taken before the ledger step.
                Yeni_Fis_ID = TSAY.MAX_FIS_BANKA(Tur, 1)
                Yeni_Ref_ID = Yeni_Fis_ID
                B_SQL = Eski_Tper
                KUL.tper = Eski_Tfrm

                Dim Mevcut_Bilgiler() As Bilgi_Deger
                ReDim Mevcut_Bilgiler(DT.Columns.Count - 1)
                Temizle(Mevcut_Bilgiler)

                For j As Integer = 0 To DT.Columns.Count - 1
                    Mevcut_Bilgiler(j).S_1Adi = DT.Columns(j).ColumnName
                    Mevcut_Bilgiler(j).S_2Tip = DT.Columns(j).DataType.Name
                    Mevcut_Bilgiler(j).S_3Veri = NULA(DT, 0, DT.Columns(j).ColumnName)
                Next

                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_id")).S_3Veri = Yeni_Fis_ID 'yeni satır için id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_yerid")).S_3Veri = Yeni_Fis_ID
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_ref_id")).S_3Veri = Yeni_Cari_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_banka_id")).S_3Veri = Yeni_Banka_Id
                Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_sube_id")).S_3Veri = Yeni_Sube_Id
                Mebla = Val(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_mebla")).S_3Veri)

                ' Same ledger handling as type 91. Parameter 101 decides whether a_hplan_id is
                ' cleared or the account is copied.
                If Val(Parametre(-1, "101")) = 0 Then
                    Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_hplan_id")).S_3Veri = "0"
                Else
                    ' Like the type 91 ledger copier, this instance gets no connections before
                    ' Init.
                    Dim Yeni_Hesap_Plan As New Muhasebe_Kopyala
                    Yeni_Hesap_Plan.Init()
                    Yeni_Hesap_Plan.Kopyala_Hesap(CLng(Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_hplan_id")).S_3Veri), "")
                    ' A ledger copy that returns Yeni_ID 0 stops the method before the insert,
                    ' reporting Yeni_ID 0 and the copier's message.
                    If Yeni_Hesap_Plan.Yeni_ID = 0 Then
                        Yeni_ID = Yeni_Hesap_Plan.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = Yeni_Hesap_Plan.zet_Bilgi
                        Return False
                    End If
                    ' On success, a_hplan_id takes the copied account's new id.
                    Mevcut_Bilgiler(Index_Bul(Mevcut_Bilgiler, "a_hplan_id")).S_3Veri = Yeni_Hesap_Plan.Yeni_ID
                End If

                Alanlar = ""
                Degerler = ""
                For j As Integer = 0 To DT.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & Mevcut_Bilgiler(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(Mevcut_Bilgiler(j).S_3Veri, Mevcut_Bilgiler(j).S_2Tip)
                    End If
                Next

                St = ""
                St = "INSERT INTO " & Yeni_Tablo & " ( "
                St = St & " " & Alanlar
                St = St & " )"
                St = St & " Values ( "
                St = St & " " & Degerler
                St = St & " )"

                ' Only a successful insert leads to the bank update.
                zet_Islem = SQL_KOS(HB_SQL, St, True)
                If zet_Islem Then
                    Yeni_ID = Yeni_Fis_ID
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    Eski_Tper = B_SQL
                    Eski_Tfrm = KUL.tfrm
                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm

                    ' Type 90 applies "B+" to the bank and type 91 applies "A+", each with this
                    ' row's amount.
                    BG.banka_guncelle(Yeni_Banka_Id, Mebla, "B+")
                    B_SQL = Eski_Tper
                    KUL.tfrm = Eski_Tfrm
                Else
                    ' Nothing else is written for this fis after a failed insert.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If

            End If

            ' A Tur that matches none of the blocks writes no nakitgc row and returns False, the
            ' default of the Boolean result, without setting Yeni_ID or the zet_ fields. The
            ' helper copies made at the start are not undone.
            Return Fisi_Yedekle
        End Function
#End Region

    End Class

#End Region

End Class
