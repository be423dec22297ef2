' Copies one csbmas record, with its csbdet rows and their cskart cards, from the source database
' (global B_SQL, prefix KUL.tper) into the target (HB_SQL, prefix KUL.yper). Kopyala_Bordro first
' runs its checks and prerequisite copies. The master must exist in the source and its a_kod must
' be absent in the target. Linked cari, banka, sube and kasa records are copied through the
' transfer helper classes, and each card's csislem history must line up with what the target
' already holds. Only then are the target master and, per detail, the card, detail row and status
' row written. Each helper reports through zet_Islem, zet_Sonuc, zet_Bilgi and Yeni_ID, and this
' class reports its own outcome the same way.
Imports eyaz.eyazdll4

Partial Public Class transfer
    Partial Public Class XCSBordro_Kopyala
        ''' <summary>
        ''' True only after the whole copy succeeds; every failure path sets it to False before
        ''' returning.
        ''' </summary>
        Public zet_Islem As Boolean
        ''' <summary>
        ''' Outcome code, 0 on success. On failure it holds a fixed code for the failed step (99
        ''' missing master, 100 already copied, 101 no history, 201 history mismatch) or, for a
        ''' failed card copy, the card helper's own code.
        ''' </summary>
        Public zet_Sonuc As Long
        ''' <summary>
        ''' Message for the caller. On helper failures it is the helper's own zet_Bilgi; on history
        ''' failures it names the card's a_portno and a_serino.
        ''' </summary>
        Public zet_Bilgi As String

        ''' <summary>
        ''' On success, the id of the newly inserted target csbmas row; most failure paths set it
        ''' back to the Id that was passed in.
        ''' </summary>
        Public Yeni_ID As Long
        Public KB_SQL As String
        ''' <summary>
        ''' Target connection for every target query in this method, so it must be set before
        ''' Kopyala_Bordro runs; the helper copiers are given KUL.Y_SQL instead.
        ''' </summary>
        Public HB_SQL As String
        ''' <summary>
        ''' Passed unchanged as the last argument of CS_Brd.Durum_Islem_Ekle for each detail row
        ''' written.
        ''' </summary>
        Public DEVIR As String

        ''' <summary>
        ''' Returns True and sets Yeni_ID to the new target master id when every check and copy
        ''' succeeds, otherwise returns False at the first problem. All validation and prerequisite
        ''' copying finishes before the target csbmas row is inserted, so a failed check returns
        ''' before any target master or detail row exists.
        ''' </summary>
        Public Function Kopyala_Bordro(ByVal Id As Long) As Boolean
            Dim SQL As String = ""
            Dim Tablo As New DataTable
            Dim Adet As Integer = 0
            Dim i As Long = 0

            ' Hold the source connection and prefixes while the shared globals are switched to the
            ' target inside the detail loop.
            Dim ky_Href As String = ""
            Dim ky_Form As String = ""
            Dim ky_Pers As String = ""

            Dim t_Mas As New DataTable
            Dim t_Det As New DataTable
            Dim t_Row As New DataTable
            Dim t_Ary As New DataTable
            Dim t_Adt As New DataTable

            ' y_Id is the target card matched by portfolio number, treated as absent when 0. n_Id
            ' is the new target master id, and onyid is the first csislem id this master made for
            ' a card.
            Dim y_Id As Long = 0
            Dim n_Id As Long = 0
            Dim onytr As String = ""
            Dim onyid As Long = 0

            ' Target ids of the master's cari, banka and sube; they stay 0 when the source master
            ' has no such link, and are written into the new master row.
            Dim k_cari As Long = 0
            Dim k_banka As Long = 0
            Dim k_sube As Long = 0

            'master oku

            SQL = "SELECT a_id, a_key, a_kod, a_aciklama, a_tarih, a_istar, a_tutar, a_tur, a_cid, a_bid, a_subeid, a_cuser, a_cdate, a_muser, a_mdate, a_bloke, a_kesin, a_muhent, a_muhtur, a_muhid, a_devir"
            SQL += " FROM " & KUL.tper & "csbmas"
            SQL += " WHERE a_id = " & Id & ""

            ' Every later master value is read from row 0 of this source result; an empty result
            ' means there is nothing to copy, code 99.
            t_Mas = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
            If t_Mas.Rows.Count = 0 Then
                Me.Yeni_ID = Id
                Me.zet_Islem = False
                Me.zet_Sonuc = 99
                Me.zet_Bilgi = "Yedeklenecek Bordro Kayıdına Erişilemiyor." & vbCrLf
                Return False
            End If

            'öncelikle bordro yedeklenmis mi kontrolü yapılacak


            SQL = "SELECT a_id, a_key, a_kod, a_aciklama, a_tarih, a_istar, a_tutar, a_tur, a_cid, a_bid, a_subeid, a_cuser, a_cdate, a_muser, a_mdate, a_bloke, a_kesin, a_muhent, a_muhtur, a_muhid, a_devir"
            SQL += " FROM " & KUL.yper & "csbmas"
            ' Duplicate guard: a target master with the same a_kod means this master was already
            ' copied, so it is refused with code 100.
            SQL += " WHERE a_kod = N'" & Metin_Sql(NULA(t_Mas, 0, "a_kod")) & "'"

            t_Row = SQL_TABLO_2005(HB_SQL, SQL, "T", False, False, False, False)
            If t_Row.Rows.Count <> 0 Then
                Me.Yeni_ID = Id
                Me.zet_Islem = False
                Me.zet_Sonuc = 100
                Me.zet_Bilgi = "Bordro Zaten Yedeklenmiş. Tekrar Yedeklenemez."
                Return False
            End If

            'carileri oku esitse kopyala yoksa kartı kopyala
            SQL = "SELECT a_id, a_key, a_tur, a_grpid, a_cid, a_vadetar, a_tanzimtar, a_portno, a_ilsube, a_odyeri, a_serino, a_borclu, a_kefil1, a_kefil2, a_tutar, a_banka, a_sube, a_hesap, "
            SQL += " a_puladet, a_bankaid, a_did, a_dkur, a_dtut, a_vnosu, a_vdairesi, a_tcnosu, a_iban, a_durum, a_cuser, a_cdate, a_muser, a_mdate, a_refid, a_partah, a_devir,"
            SQL += " a_cirocari, a_tahtembanka, a_devdurum"
            SQL += " FROM " & KUL.tper & "cskart"
            ' Only cards referenced by this master's csbdet rows are loaded; they drive the
            ' per-card prerequisite copies and history checks below.
            SQL += " WHERE a_id IN(SELECT a_kartid FROM " & KUL.tper & "csbdet WHERE a_masid = " & Id & ")"


            t_Det = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)

            'bilgi tamdı eksik yok cariyi eksikse ekle

            If NULN(t_Mas, 0, "a_cid") <> 0 Then
                ' Copies the master's cari into the target. zet_Islem False with zet_Sonuc 1 is
                ' accepted like success, and in both cases the helper's Yeni_ID becomes the target
                ' cari id; any other failure ends with code 200.
                Dim xCari_Kop As New transfer.Cari_Kopyala
                xCari_Kop.KB_SQL = B_SQL
                xCari_Kop.HB_SQL = KUL.Y_SQL
                xCari_Kop.Init()
                xCari_Kop.Kopyala_Cari(NULN(t_Mas, 0, "a_cid"))

                If xCari_Kop.zet_Islem = False Then
                    If xCari_Kop.zet_Sonuc <> 1 Then
                        Me.Yeni_ID = Id
                        Me.zet_Islem = False
                        Me.zet_Sonuc = 200
                        Me.zet_Bilgi = xCari_Kop.zet_Bilgi
                        Return False
                    Else
                        k_cari = xCari_Kop.Yeni_ID
                    End If
                Else
                    k_cari = xCari_Kop.Yeni_ID
                End If
            End If

            ' Same pattern for the master's bank link; failures end with code 300.
            If NULN(t_Mas, 0, "a_bid") <> 0 Then
                Dim xBanka_Kop As New transfer.Banka_Kopyala
                xBanka_Kop.KB_SQL = B_SQL
                xBanka_Kop.HB_SQL = KUL.Y_SQL
                xBanka_Kop.Init()
                xBanka_Kop.Kopyala_Banka(NULN(t_Mas, 0, "a_bid"))

                If xBanka_Kop.zet_Islem = False Then
                    If xBanka_Kop.zet_Sonuc <> 1 Then
                        Me.Yeni_ID = Id
                        Me.zet_Islem = False
                        Me.zet_Sonuc = 300
                        Me.zet_Bilgi = xBanka_Kop.zet_Bilgi
                        Return False
                    Else
                        k_banka = xBanka_Kop.Yeni_ID
                    End If
                Else
                    k_banka = xBanka_Kop.Yeni_ID
                End If
            End If

            ' Same pattern for the branch link. Failures also use code 300, so only zet_Bilgi
            ' tells a bank failure from a branch failure.
            If NULN(t_Mas, 0, "a_subeid") <> 0 Then
                Dim xSube_Kop As New transfer.Sube_Kopyala
                xSube_Kop.KB_SQL = B_SQL
                xSube_Kop.HB_SQL = KUL.Y_SQL
                xSube_Kop.Init()
                xSube_Kop.Kopyala_Sube(NULN(t_Mas, 0, "a_subeid"))

                If xSube_Kop.zet_Islem = False Then
                    If xSube_Kop.zet_Sonuc <> 1 Then
                        Me.Yeni_ID = Id
                        Me.zet_Islem = False
                        Me.zet_Sonuc = 300
                        Me.zet_Bilgi = xSube_Kop.zet_Bilgi
                        Return False
                    Else
                        k_sube = xSube_Kop.Yeni_ID
                    End If
                Else
                    k_sube = xSube_Kop.Yeni_ID
                End If
            End If

            Dim y_Durum As String = ""
            Dim y_Vade As String = ""
            Dim t_Det_Islem As New DataTable
            Dim o_Tur As String = ""
            Dim o_Id As Long = 0


            ' First pass over the cards. It copies each card's cari, a_cirocari, bank and
            ' a_tahtembanka links into the target and checks its history, before anything is
            ' written for the master. Ids returned by these helpers are not kept.
            For i = 0 To t_Det.Rows.Count - 1
                If NULN(t_Det, i, "a_cid") <> 0 Then
                    Dim xCari_Kop As New transfer.Cari_Kopyala
                    xCari_Kop.KB_SQL = B_SQL
                    xCari_Kop.HB_SQL = KUL.Y_SQL
                    xCari_Kop.Init()
                    xCari_Kop.Kopyala_Cari(NULN(t_Det, i, "a_cid"))

                    ' As at master level, zet_Sonuc 1 is tolerated; any other failure stops with
                    ' 601.
                    If xCari_Kop.zet_Islem = False Then
                        If xCari_Kop.zet_Sonuc <> 1 Then
                            '1er donus untal et... diğerleri hata olsun
                            Me.zet_Islem = False
                            Me.zet_Sonuc = 601
                            Me.zet_Bilgi = xCari_Kop.zet_Bilgi
                            Return False
                        End If

                    End If

                End If


                ' The a_cirocari link gets the same copy, and a failure here also uses 601.
                If NULN(t_Det, i, "a_cirocari") <> 0 Then
                    Dim xCari_Kop As New transfer.Cari_Kopyala
                    xCari_Kop.KB_SQL = B_SQL
                    xCari_Kop.HB_SQL = KUL.Y_SQL
                    xCari_Kop.Init()
                    xCari_Kop.Kopyala_Cari(NULN(t_Det, i, "a_cirocari"))

                    If xCari_Kop.zet_Islem = False Then
                        If xCari_Kop.zet_Sonuc <> 1 Then
                            '1er donus untal et... diğerleri hata olsun
                            Me.Yeni_ID = Id
                            Me.zet_Islem = False
                            Me.zet_Sonuc = 601
                            Me.zet_Bilgi = xCari_Kop.zet_Bilgi
                            Return False
                        End If

                    End If

                End If


                ' Bank links follow the same rule; failures other than zet_Sonuc 1 stop with 701.
                If NULN(t_Det, i, "a_bankaid") <> 0 Then
                    Dim xBanka_Kop As New transfer.Banka_Kopyala
                    xBanka_Kop.KB_SQL = B_SQL
                    xBanka_Kop.HB_SQL = KUL.Y_SQL
                    xBanka_Kop.Init()
                    xBanka_Kop.Kopyala_Banka(NULN(t_Det, i, "a_bankaid"))

                    If xBanka_Kop.zet_Islem = False Then
                        If xBanka_Kop.zet_Sonuc <> 1 Then
                            '1er donus untal et... diğerleri hata olsun
                            Me.Yeni_ID = Id
                            Me.zet_Islem = False
                            Me.zet_Sonuc = 701
                            Me.zet_Bilgi = xBanka_Kop.zet_Bilgi
                            Return False
                        End If

                    End If

                End If


                ' a_tahtembanka is handled like a_bankaid, with the same code 701 on failure.
                If NULN(t_Det, i, "a_tahtembanka") <> 0 Then
                    Dim xBanka_Kop As New transfer.Banka_Kopyala
                    xBanka_Kop.KB_SQL = B_SQL
                    xBanka_Kop.HB_SQL = KUL.Y_SQL
                    xBanka_Kop.Init()
                    xBanka_Kop.Kopyala_Banka(NULN(t_Det, i, "a_tahtembanka"))

                    If xBanka_Kop.zet_Islem = False Then
                        If xBanka_Kop.zet_Sonuc <> 1 Then
                            '1er donus untal et... diğerleri hata olsun
                            Me.Yeni_ID = Id
                            Me.zet_Islem = False
                            Me.zet_Sonuc = 701
                            Me.zet_Bilgi = xBanka_Kop.zet_Bilgi
                            Return False
                        End If

                    End If

                End If

                SQL = ""
                SQL = "SELECT    a_id, a_key, a_tur, a_grpid, a_cid, a_vadetar, a_tanzimtar, a_portno, a_ilsube, a_odyeri, a_serino, a_borclu, a_kefil1, a_kefil2, a_tutar, a_banka, a_sube, a_hesap, "
                SQL += " a_puladet, a_bankaid, a_did, a_dkur, a_dtut, a_vnosu, a_vdairesi, a_tcnosu, a_iban, a_durum, a_cuser, a_cdate, a_muser, a_mdate, a_refid, a_partah, a_devir,"
                SQL += " a_cirocari, a_tahtembanka, a_devdurum"
                SQL += " FROM " & KUL.yper & "cskart"
                ' Looks for the card in the target by a_portno; row 0 of the result is taken as
                ' the match.
                SQL += " WHERE (a_portno = N'" & Metin_Sql(NULA(t_Det, i, "a_portno")) & "')"

                'Diğer firmada olup olmadığı kontrol ediliyor
                t_Row = SQL_TABLO_2005(HB_SQL, SQL, "T", False, False, False, False)

                y_Id = NULN(t_Row, 0, "a_id")
                y_Durum = NULA(t_Row, 0, "a_serino")
                y_Vade = NULA(t_Row, 0, "a_vadetar")

                ' Finds the csislem rows this master made for the card. Ordering by a_id puts the
                ' smallest id in row 0, which becomes onyid.
                SQL = "SELECT a_id, a_key, a_isturid, a_masid, a_kartid, a_durum, a_vadetar, a_tanzimtar, a_cuser, a_cdate, a_bdetid, a_ngc_tur, a_ngc_id, a_ack"
                SQL += " FROM " & KUL.tper & "csislem"
                SQL += " WHERE a_kartid = " & NULA(t_Det, i, "a_id") & ""
                SQL += " AND a_masid = " & NULA(t_Mas, 0, "a_id") & ""
                SQL += " ORDER BY a_id"

                t_Det_Islem = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
                onyid = NULN(t_Det_Islem, 0, "a_id")

                ' Loads the card's history up to and including that row, across all masters. For
                ' example, card rows 5 (earlier step), 9 (this master) and 12 (later step) give
                ' onyid 9 and two rows, 5 and 9.
                SQL = "SELECT a_id, a_key, a_isturid, a_masid, a_kartid, a_durum, a_vadetar, a_tanzimtar, a_cuser, a_cdate, a_bdetid, a_ngc_tur, a_ngc_id, a_ack"
                SQL += " FROM " & KUL.tper & "csislem"
                SQL += " WHERE a_kartid = " & NULA(t_Det, i, "a_id") & ""
                SQL += " AND a_id <= " & onyid & ""
                SQL += " ORDER BY a_id"

                t_Det_Islem = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)

                ' An empty history means no csislem row tied the card to this master, so the copy
                ' stops with code 101.
                If t_Det_Islem.Rows.Count = 0 Then
                    Me.Yeni_ID = Id
                    Me.zet_Islem = False
                    Me.zet_Sonuc = 101
                    Me.zet_Bilgi = "Evrak İşlem Kayıtlarına Erişilemiyor." & vbCrLf
                    Return False
                End If


                ' One row means this master is the card's first step, so the card must not exist
                ' in the target yet; finding it there returns code 100.
                If t_Det_Islem.Rows.Count = 1 Then
                    If y_Id <> 0 Then
                        Me.Yeni_ID = Id
                        Me.zet_Islem = False
                        Me.zet_Sonuc = 100
                        Me.zet_Bilgi = "Pörtföy No : " & NULA(t_Det, i, "a_portno") & vbCrLf
                        Me.zet_Bilgi += "Seri No : " & NULA(t_Det, i, "a_serino") & vbCrLf
                        Me.zet_Bilgi += "Evrak Zaten Yedeklenmiş." & vbCrLf
                        Return False
                    End If
                Else

                    SQL = "SELECT a_id, a_key, a_isturid, a_masid, a_kartid, a_durum, a_vadetar, a_tanzimtar, a_cuser, a_cdate, a_bdetid, a_ngc_tur, a_ngc_id, a_ack"
                    SQL += " FROM " & KUL.yper & "csislem"
                    SQL += " WHERE a_kartid = " & y_Id & ""
                    SQL += " ORDER BY a_id"

                    t_Row = SQL_TABLO_2005(HB_SQL, SQL, "T", False, False, False, False)

                    ' Otherwise the target must already hold exactly the earlier steps. With rows
                    ' 5 and 9 in the source, the target card needs exactly one csislem row, else
                    ' code 201.
                    If t_Det_Islem.Rows.Count - 1 <> t_Row.Rows.Count Then
                        Me.Yeni_ID = Id
                        Me.zet_Islem = False
                        Me.zet_Sonuc = 201
                        Me.zet_Bilgi = "Pörtföy No : " & NULA(t_Det, i, "a_portno") & vbCrLf
                        Me.zet_Bilgi += "Seri No : " & NULA(t_Det, i, "a_serino") & vbCrLf
                        Me.zet_Bilgi += "Evrak Süreci Yedeklemeye Uygun Değil." & vbCrLf
                        Return False
                    Else
                        If t_Det_Islem.Rows.Count > 1 Then
                            ' The last target step must also end in the same a_durum as the source
                            ' step just before this master (row 5 in the example); a mismatch also
                            ' gives 201.
                            If NULN(t_Det_Islem, t_Det_Islem.Rows.Count - 2, "a_durum") <> NULN(t_Row, t_Row.Rows.Count - 1, "a_durum") Then
                                Me.Yeni_ID = Id
                                Me.zet_Islem = False
                                Me.zet_Sonuc = 201
                                Me.zet_Bilgi = "Pörtföy No : " & NULA(t_Det, i, "a_portno") & vbCrLf
                                Me.zet_Bilgi += "Seri No : " & NULA(t_Det, i, "a_serino") & vbCrLf
                                Me.zet_Bilgi += "Evrak Süreci Yedeklemeye Uygun Değil." & vbCrLf
                                Return False
                            End If
                        End If
                    End If

                End If

            Next

            'nakitgcden kasa banka varsa onları yedekleyeyim silmeden. silinmemele şartı geldi
            SQL = "SELECT a_id, a_key, a_isturid, a_masid, a_kartid, a_durum, a_vadetar, a_tanzimtar, a_cuser, a_cdate, a_bdetid, a_ngc_tur, a_ngc_id, a_ack"
            SQL += " FROM " & KUL.tper & "csislem"
            SQL += " WHERE a_masid = " & NULA(t_Mas, 0, "a_id") & ""

            ' Second pass, over every csislem row of the master. Rows linked to a nakitgc record
            ' get that record's kasa or bank copied into the target, still before the master is
            ' written.
            t_Ary = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)

            For i = 0 To t_Ary.Rows.Count - 1
                ' Types 0, 23 and 24 need nothing, types 29 and 30 carry a kasa, and 77, 79 and 99
                ' carry a bank; other values pass without action.
                Select Case NULN(t_Ary, i, "a_ngc_tur")
                    Case 0 'EVRAK YOK
                    Case 23, 24
                    Case 29, 30
                        SQL = "SELECT a_tur, a_id, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ref_id"
                        SQL += " FROM " & KUL.tper & "nakitgc"
                        SQL += " WHERE (a_tur = " & NULN(t_Ary, i, "a_ngc_tur") & ") AND (a_id = " & NULN(t_Ary, i, "a_ngc_id") & ")"

                        t_Row = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)

                        Dim xKasa_Kop As New transfer.Kasa_Kopyala
                        xKasa_Kop.KB_SQL = B_SQL
                        xKasa_Kop.HB_SQL = KUL.Y_SQL
                        xKasa_Kop.Init()
                        ' The kasa id comes from the nakitgc row matched on both a_tur and a_id;
                        ' failures other than zet_Sonuc 1 stop with 801.
                        xKasa_Kop.Kopyala_Kasa(NULN(t_Row, 0, "a_kasa_id"))

                        If xKasa_Kop.zet_Islem = False Then
                            If xKasa_Kop.zet_Sonuc <> 1 Then
                                Me.Yeni_ID = Id
                                Me.zet_Islem = False
                                Me.zet_Sonuc = 801
                                Me.zet_Bilgi = xKasa_Kop.zet_Bilgi
                                Return False
                            End If
                        End If
                    Case 77, 79, 99

                        SQL = "SELECT a_tur, a_id, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ref_id"
                        SQL += " FROM " & KUL.tper & "nakitgc"
                        SQL += " WHERE (a_tur = " & NULN(t_Ary, i, "a_ngc_tur") & ") AND (a_id = " & NULN(t_Ary, i, "a_ngc_id") & ")"

                        t_Row = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
                        Dim xBanka_Kop As New transfer.Banka_Kopyala
                        xBanka_Kop.KB_SQL = B_SQL
                        xBanka_Kop.HB_SQL = KUL.Y_SQL
                        xBanka_Kop.Init()
                        ' Bank counterpart of the kasa case; failures other than zet_Sonuc 1 stop
                        ' with 901.
                        xBanka_Kop.Kopyala_Banka(NULN(t_Row, 0, "a_banka_id"))

                        If xBanka_Kop.zet_Islem = False Then
                            If xBanka_Kop.zet_Sonuc <> 1 Then
                                Me.Yeni_ID = Id
                                Me.zet_Islem = False
                                Me.zet_Sonuc = 901
                                Me.zet_Bilgi = xBanka_Kop.zet_Bilgi
                                Return False
                            End If
                        End If
                End Select

            Next


            SQL = ""
            'bordro master kayıt
            SQL = "INSERT INTO " & KUL.yper & "csbmas "
            SQL += " ("
            SQL += " a_key "
            SQL += " )"

            SQL += " VALUES "
            SQL += " ("
            SQL += " N'@1@' "
            SQL += " )"

            ' The placeholder key only fills the single column named in the insert. SCOPE_IDENTITY
            ' in the same batch returns this row's identity, and the UPDATE below fills every
            ' other column and clears the key.
            SQL += " SELECT SCOPE_IDENTITY() AS DEGER "

            t_Adt = SQL_TABLO_2005(HB_SQL, SQL, "T", False, False, False, False)
            n_Id = NULN(t_Adt, 0, "DEGER")


            ' A zero id means the insert yielded no identity, so nothing else is written.
            If n_Id = 0 Then
                Me.Yeni_ID = Id
                Me.zet_Islem = False
                Me.zet_Sonuc = 601
                Me.zet_Bilgi = "Bordro Master Oluşturulamıyor." & vbCrLf
                Return False
            End If

            ' Fills the new master from the source row. Cari, banka and sube are replaced by
            ' target ids, and a_muhent, a_muhtur and a_muhid are reset to 0.
            SQL = ""
            SQL = "UPDATE " & KUL.yper & "csbmas"
            SQL += " SET "
            SQL += "  a_key   = N'' "
            SQL += " ,a_kod                      = N'" & Metin_Sql(NULA(t_Mas, 0, "a_kod")) & "'  "
            SQL += " ,a_aciklama                 = N'" & Metin_Sql(NULA(t_Mas, 0, "a_aciklama")) & "'  "
            SQL += " ,a_devir                    = N'" & Metin_Sql(NULA(t_Mas, 0, "a_devir")) & "'  "
            ' Dates pass through TTAR.TR2UK; a_istar is filled from the source a_tarih, not from
            ' a_istar.
            SQL += " ,a_tarih                    = N'" & TTAR.TR2UK(NULA(t_Mas, 0, "a_tarih")) & "'  "
            SQL += " ,a_istar                    = N'" & TTAR.TR2UK(NULA(t_Mas, 0, "a_tarih")) & "'  "
            SQL += " ,a_tutar                    = " & NULD(t_Mas, 0, "a_tutar") & "  "
            SQL += " ,a_tur                      = " & NULN(t_Mas, 0, "a_tur") & "  "
            SQL += " ,a_cid                      = " & k_cari & "  "
            SQL += " ,a_bid                      = " & k_banka & "  "
            SQL += " ,a_subeid                   = " & k_sube & "  "
            SQL += " ,a_muhent                   = " & 0 & "  "
            SQL += " ,a_muhtur                   = " & 0 & "  "
            SQL += " ,a_muhid                    = " & 0 & "  "
            ' Creator and modifier are set to the current KUL.KOD and stamped with the current
            ' TTAR date and time, rather than copied from the source.
            SQL += " ,a_cuser                    = " & Val(KUL.KOD) & "  "
            SQL += " ,a_cdate                    = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
            SQL += " ,a_muser                    = " & Val(KUL.KOD) & "  "
            SQL += " ,a_mdate                    = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
            SQL += " ,a_bloke                    = " & NULN(t_Mas, 0, "a_bloke") & "  "
            SQL += " ,a_kesin                    = " & NULN(t_Mas, 0, "a_kesin") & "  "
            SQL += " WHERE (a_id = " & n_Id & ")"
            SQL_KOS_2005(HB_SQL, SQL, True)

            'bordro detay okunacak
            SQL = "SELECT a_id, a_key, a_masid, a_kartid, a_isturid, a_islemid, a_masmer, a_masyer"
            SQL += " FROM " & KUL.tper & "csbdet"
            SQL += " WHERE a_masid = " & Id & ""
            SQL += " ORDER BY a_id"

            ' Third pass, the writes. Each source detail row, in a_id order, yields a copied card,
            ' a new target detail row and a status row.
            t_Adt = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
            For i = 0 To t_Adt.Rows.Count - 1
                Dim xCSKart_Kop As New transfer.XCSKart_Kopyala
                xCSKart_Kop.KB_SQL = B_SQL
                xCSKart_Kop.HB_SQL = KUL.Y_SQL
                xCSKart_Kop.Init()
                ' Copies the card itself; zet_Sonuc 1 is tolerated, and any other failure passes
                ' the helper's code and message straight through. Its Yeni_ID is the target card
                ' id used below.
                xCSKart_Kop.Kopyala_Kart(NULN(t_Adt, i, "a_kartid"))

                If xCSKart_Kop.zet_Islem = False Then
                    If xCSKart_Kop.zet_Sonuc <> 1 Then
                        Me.Yeni_ID = Id
                        Me.zet_Islem = False
                        Me.zet_Sonuc = xCSKart_Kop.zet_Sonuc
                        Me.zet_Bilgi = xCSKart_Kop.zet_Bilgi
                        Return False
                    End If
                End If


                'evrak islemleri için kaynak islem okunacak... kaynak varmı kontrol  evraklar eşleşecek... bordro islemleri eşleşecek
                SQL = "SELECT a_id, a_key, a_isturid, a_masid, a_kartid, a_durum, a_vadetar, a_tanzimtar, a_cuser, a_cdate, a_bdetid, a_ngc_tur, a_ngc_id, a_ack"
                SQL += " FROM " & KUL.tper & "csislem"
                SQL += " WHERE a_bdetid = " & NULN(t_Adt, i, "a_id") & ""

                t_Ary = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)

                ' Only row 0 of the detail's csislem rows decides the linked record. o_Tur becomes
                ' K for a kasa or B for a bank, with o_Id the target id. Types 0, 23 and 24 give
                ' an empty type and 0.
                Select Case NULN(t_Ary, 0, "a_ngc_tur")
                    Case 0 'EVRAK YOK
                        o_Tur = ""
                        o_Id = 0
                    Case 23, 24
                        o_Tur = ""
                        o_Id = 0

                    Case 29, 30
                        SQL = "SELECT a_tur, a_id, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ref_id"
                        SQL += " FROM " & KUL.tper & "nakitgc"
                        SQL += " WHERE (a_tur = " & NULN(t_Ary, 0, "a_ngc_tur") & ") AND (a_id = " & NULN(t_Ary, 0, "a_ngc_id") & ")"

                        t_Row = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)

                        Dim xKasa_Kop As New transfer.Kasa_Kopyala
                        xKasa_Kop.KB_SQL = B_SQL
                        xKasa_Kop.HB_SQL = KUL.Y_SQL
                        xKasa_Kop.Init()
                        xKasa_Kop.Kopyala_Kasa(NULN(t_Row, 0, "a_kasa_id"))

                        If xKasa_Kop.zet_Islem = False Then
                            If xKasa_Kop.zet_Sonuc <> 1 Then
                                Me.Yeni_ID = Id
                                Me.zet_Islem = False
                                Me.zet_Sonuc = 801
                                Me.zet_Bilgi = xKasa_Kop.zet_Bilgi
                                Return False
                            End If
                        End If

                        o_Tur = "K"
                        o_Id = xKasa_Kop.Yeni_ID
                    Case 77, 79, 99

                        SQL = "SELECT a_tur, a_id, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ref_id"
                        SQL += " FROM " & KUL.tper & "nakitgc"
                        SQL += " WHERE (a_tur = " & NULN(t_Ary, 0, "a_ngc_tur") & ") AND (a_id = " & NULN(t_Ary, 0, "a_ngc_id") & ")"

                        t_Row = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
                        Dim xBanka_Kop As New transfer.Banka_Kopyala
                        xBanka_Kop.KB_SQL = B_SQL
                        xBanka_Kop.HB_SQL = KUL.Y_SQL
                        xBanka_Kop.Init()
                        xBanka_Kop.Kopyala_Banka(NULN(t_Row, 0, "a_banka_id"))

                        If xBanka_Kop.zet_Islem = False Then
                            If xBanka_Kop.zet_Sonuc <> 1 Then
                                Me.Yeni_ID = Id
                                Me.zet_Islem = False
                                Me.zet_Sonuc = 901
                                Me.zet_Bilgi = xBanka_Kop.zet_Bilgi
                                Return False
                            End If
                        End If

                        o_Tur = "B"
                        o_Id = xBanka_Kop.Yeni_ID

                End Select

                ' The source connection and prefixes are saved before the shared values are
                ' switched.
                ky_Href = B_SQL
                ky_Form = KUL.tfrm
                ky_Pers = KUL.tper

                ' From here to the restore, B_SQL, KUL.tfrm and KUL.tper name the target, so the
                ' insert, CS_Brd and the update all act on it. Keep any early return out of this
                ' block, or the globals stay on the target.
                B_SQL = HB_SQL
                KUL.tfrm = KUL.yfrm
                KUL.tper = KUL.yper

                SQL = ""
                SQL = "INSERT INTO " & KUL.tper & "csbdet "
                SQL += " ("
                SQL += " a_key "
                SQL += " )"
                SQL += " VALUES "
                SQL += " ("
                SQL += " N'" & "" & "'"
                SQL += " )"
                SQL += " SELECT SCOPE_IDENTITY() AS DEGER "

                ' Inserts a target detail with an empty key and reads its identity; the UPDATE
                ' below fills the rest once the status row id is known.
                t_Row = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)

                Dim xipc As New CS_Brd

                'master id kayıt seriye çıkacak
                Dim o_Did As Long
                ' Adds the status row for the new master, new detail and target card, using the
                ' source a_isturid and the kasa or bank link; the returned id goes into the
                ' detail's a_islemid.
                o_Did = xipc.Durum_Islem_Ekle(n_Id, NULN(t_Row, 0, "DEGER"), xCSKart_Kop.Yeni_ID, NULN(t_Adt, i, "a_isturid"), o_Tur, o_Id, DEVIR)

                SQL = ""
                SQL = "UPDATE " & KUL.tper & "csbdet "
                SQL += " SET "
                SQL += " a_key = '', "
                SQL += " a_masid    = " & n_Id & " ,  "
                SQL += " a_islemid  = " & o_Did & " ,  "
                SQL += " a_isturid  = " & NULN(t_Adt, i, "a_isturid") & " ,  "
                SQL += " a_kartid   = " & xCSKart_Kop.Yeni_ID & "   "
                SQL += " WHERE a_id = " & NULN(t_Row, 0, "DEGER") & ""
                ' Links the new detail to the new master, its status row and the target card.
                SQL_KOS_2005(B_SQL, SQL, False)

                ' Restores the source connection and prefixes before the next detail reads the
                ' source again.
                B_SQL = ky_Href
                KUL.tfrm = ky_Form
                KUL.tper = ky_Pers

            Next


            ' Success: Yeni_ID now carries the target master id, and zet_Sonuc is 0.
            Me.Yeni_ID = n_Id
            Me.zet_Islem = True
            Me.zet_Sonuc = 0
            Me.zet_Bilgi = "İşlem Başarılı"
            Return True

        End Function

        ''' <summary>
        ''' Doubles each single quote so text can sit inside an N'...' literal; for example, it's
        ''' becomes it''s. Nothing becomes an empty string.
        ''' </summary>
        Private Shared Function Metin_Sql(ByVal Deger As String) As String
            If Deger Is Nothing Then Return ""
            Return Deger.Replace("'", "''")
        End Function

    End Class
End Class
