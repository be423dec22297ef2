' Copies one bank record, picked by id, from the tables under the KUL.tfrm prefix (read through
' KB_SQL) into the tables under the KUL.yfrm prefix (written through HB_SQL), and then copies its
' bankatakor rows. Kopyala_Banka first looks in the target for a row with the same code. If there
' is none, it gets a fresh id from TSAY.MAX_Banka, rewrites the key, balance and linked accounting
' fields, and builds an INSERT from the source row's own columns. The outcome is reported both by
' the Boolean return and by the fields zet_Islem, zet_Sonuc, Yeni_ID and zet_Bilgi: zet_Sonuc is 0
' after an insert, 1 when an identical record already exists, and 2 on any failure. Cari_Kopyala
' carries the same kind of result fields plus two connection strings, which its Init hands on to
' XKB_SQL and XHB_SQL.
Partial Public Class transfer
    Partial Public Class Banka_Kopyala

        ''' <summary>
        ''' Returns True only when the bank row itself was inserted, so callers must read zet_Sonuc
        ''' to tell a duplicate (1) from an error (2). Yeni_ID ends as the new id on success, the
        ''' target's id for a duplicate or code clash, Id when the source row is missing, 0 when an
        ''' account copy fails, and -1 when the insert fails.
        ''' </summary>
        Public Function Kopyala_Banka(ByVal Id As Long) As Boolean

            Dim KB_TBL, HB_TBL As DataTable

            KB_TBL = New DataTable()
            HB_TBL = New DataTable()

            Dim Sor1 As String
            Dim Alan1 As String
            Dim Sor1_Deg As String

            Dim i1 As Integer

            Dim K, s As Long

            Dim ID_Alan As String
            Dim Kod_Alan As String
            Dim Ad_Alan As String

            Dim KB_Yon As String
            Dim HB_Yon As String

            Dim Sb_ID As Long

            ID_Alan = "a_id"
            Kod_Alan = "a_kod"
            Ad_Alan = "a_adi"

            KB_Yon = ""

            ' HB_Yon gets the tfrm prefix and is read through KB_SQL, while KB_Yon gets the yfrm
            ' prefix and is written through HB_SQL.
            HB_Yon = eyaz.eyazdll4.KUL.tfrm & "banka"
            KB_Yon = eyaz.eyazdll4.KUL.yfrm & "banka"

            Dim K_Yon, H_Yon As String

            K_Yon = ""
            H_Yon = ""

            ' Id is concatenated as a bare number, so Id 15 gives "Where a_id = 15".
            Sor1 = "Select * " : Sor1 = Sor1 & "  From " & HB_Yon
            Sor1 = Sor1 & "  Where " & ID_Alan & " = " & Id
            KB_TBL = eyaz.eyazdll4.SQL_TABLO(KB_SQL, Sor1, "tablo", False, False, False)

            ' No source row means nothing is copied; Yeni_ID keeps the requested Id and zet_Sonuc
            ' 2 marks the error.
            If KB_TBL.Rows.Count = 0 Then

                Yeni_ID = Id
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                zet_Bilgi = zet_Bilgi & vbNewLine & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                zet_Bilgi = zet_Bilgi & vbNewLine & " ID : " & Id

                Return False

            End If

            ' The target is matched by code, not by id; single quotes are doubled, so code A'B
            ' becomes N'A''B' inside the literal.
            Sor1 = "Select * " : Sor1 = Sor1 & "  From " & KB_Yon
            Sor1 = Sor1 & "  Where " & Kod_Alan & " = N'" & Replace(eyaz.eyazdll4.NULA(KB_TBL, 0, Kod_Alan), "'", "''") & "'"

            HB_TBL = eyaz.eyazdll4.SQL_TABLO(HB_SQL, Sor1, "tablo", False, False, False)

            If HB_TBL.Rows.Count > 0 Then

                ' Same code and same name count as an existing copy: Yeni_ID gets the target's id,
                ' Yedek_Kayit_Guncelle is called with the source and target ids, and zet_Sonuc 1
                ' marks it as no error.
                If eyaz.eyazdll4.NULA(KB_TBL, 0, Ad_Alan) = eyaz.eyazdll4.NULA(HB_TBL, 0, Ad_Alan) Then

                    Yeni_ID = eyaz.eyazdll4.NULN(HB_TBL, 0, ID_Alan)
                    zet_Islem = False
                    zet_Sonuc = 1
                    zet_Bilgi = "Kayıt Zaten Var.."

                    'Etkin yap kayıtlar aynı
                    Call Yedek_Kayit_Guncelle("banka", Id, Yeni_ID)
                    Return False

                End If

                ' Same code but a different name is a clash; nothing is inserted, and the clashing
                ' row's id, code and name go into zet_Bilgi.
                Yeni_ID = eyaz.eyazdll4.NULN(HB_TBL, 0, "a_id")
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen verinin Kodu Aynı Adı Farklı Başka bir kayıt ile çakışması var."
                zet_Bilgi = zet_Bilgi & vbNewLine & " ID  : " & eyaz.eyazdll4.NULA(HB_TBL, 0, "a_id")
                zet_Bilgi = zet_Bilgi & vbNewLine & " Kod : " & eyaz.eyazdll4.NULA(HB_TBL, 0, "a_kod")
                zet_Bilgi = zet_Bilgi & vbNewLine & " Adi : " & eyaz.eyazdll4.NULA(HB_TBL, 0, "a_adi")

                Return False

            End If

            ' The globals B_SQL and KUL.tfrm are switched to the target connection and prefix only
            ' around the MAX_Banka call, then restored. The bankatakor read further down builds
            ' its table name from KUL.tfrm, so it relies on this restore.
            K_Yon = eyaz.eyazdll4.B_SQL
            H_Yon = eyaz.eyazdll4.KUL.tfrm
            eyaz.eyazdll4.B_SQL = HB_SQL
            eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm

            ' s becomes the a_id of the inserted row and, on success, Yeni_ID.
            s = eyaz.eyazdll4.TSAY.MAX_Banka(1)

            eyaz.eyazdll4.B_SQL = K_Yon
            eyaz.eyazdll4.KUL.tfrm = H_Yon

            Dim KBank As Bilgi_Deger()

            ' One slot per source column, filled in column order, so names, type names and values
            ' stay aligned for the INSERT built below.
            ReDim KBank(KB_TBL.Columns.Count - 1)

            Call Temizle(KBank)

            For i1 = 0 To KB_TBL.Columns.Count - 1
                KBank(i1).S_1Adi = KB_TBL.Columns(i1).ColumnName
                KBank(i1).S_2Tip = KB_TBL.Columns(i1).DataType.Name
                KBank(i1).S_3Veri = eyaz.eyazdll4.NULA(KB_TBL, 0, KB_TBL.Columns(i1).ColumnName)
            Next i1

            ' Index_Bul finds a slot by column name; the copy gets the new id, and its balance
            ' fields are reset to 0 or empty.
            KBank(Index_Bul(KBank, "a_id")).S_3Veri = s

            KBank(Index_Bul(KBank, "a_abakiye")).S_3Veri = "0"
            KBank(Index_Bul(KBank, "a_bbakiye")).S_3Veri = "0"
            KBank(Index_Bul(KBank, "a_bakiye")).S_3Veri = "0"
            KBank(Index_Bul(KBank, "a_bakiyetur")).S_3Veri = ""

            KBank(Index_Bul(KBank, "a_dborc")).S_3Veri = "0"
            KBank(Index_Bul(KBank, "a_dalacak")).S_3Veri = "0"

            ' Sb_ID is not assigned in this method, so the copy gets a_sube_id 0.
            KBank(Index_Bul(KBank, "a_sube_id")).S_3Veri = Sb_ID

            ' A "101" value that Val reads as 0, including non-numeric text, clears all eight
            ' linked account ids in the copy.
            If Val(eyaz.eyazdll4.Parametre(-1, "101")) = 0 Then

                KBank(Index_Bul(KBank, "a_hpid")).S_3Veri = "0"
                KBank(Index_Bul(KBank, "a_hpidmas")).S_3Veri = "0"
                KBank(Index_Bul(KBank, "a_hpidhd")).S_3Veri = "0"
                KBank(Index_Bul(KBank, "a_hpidtahcek")).S_3Veri = "0"
                KBank(Index_Bul(KBank, "a_hpidtahsen")).S_3Veri = "0"
                KBank(Index_Bul(KBank, "a_hpidtemcek")).S_3Veri = "0"
                KBank(Index_Bul(KBank, "a_hpidtemsen")).S_3Veri = "0"
                KBank(Index_Bul(KBank, "a_hpidverilencek")).S_3Veri = "0"

            Else

                ' Otherwise each of the eight linked accounts is copied in turn: Init runs before
                ' every Kopyala_Hesap call, the old account id goes in, and the returned Yeni_ID
                ' replaces it in the slot.
                Dim MUHKOP As Muhasebe_Kopyala

                MUHKOP = New Muhasebe_Kopyala()

                MUHKOP.Init()
                MUHKOP.Kopyala_Hesap(KBank(Index_Bul(KBank, "a_hpid")).S_3Veri, "")
                ' A Yeni_ID of 0 from an account copy stops the bank copy before any bank row is
                ' inserted, passing on the copier's message with Yeni_ID 0.
                If MUHKOP.Yeni_ID = 0 Then
                    Yeni_ID = MUHKOP.Yeni_ID
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = MUHKOP.zet_Bilgi
                    Return False
                End If
                KBank(Index_Bul(KBank, "a_hpid")).S_3Veri = MUHKOP.Yeni_ID

                MUHKOP.Init()
                MUHKOP.Kopyala_Hesap(KBank(Index_Bul(KBank, "a_hpidmas")).S_3Veri, "")
                If MUHKOP.Yeni_ID = 0 Then
                    Yeni_ID = MUHKOP.Yeni_ID
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = MUHKOP.zet_Bilgi
                    Return False
                End If
                KBank(Index_Bul(KBank, "a_hpidmas")).S_3Veri = MUHKOP.Yeni_ID

                MUHKOP.Init()
                MUHKOP.Kopyala_Hesap(KBank(Index_Bul(KBank, "a_hpidhd")).S_3Veri, "")
                If MUHKOP.Yeni_ID = 0 Then
                    Yeni_ID = MUHKOP.Yeni_ID
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = MUHKOP.zet_Bilgi
                    Return False
                End If
                KBank(Index_Bul(KBank, "a_hpidhd")).S_3Veri = MUHKOP.Yeni_ID

                MUHKOP.Init()
                MUHKOP.Kopyala_Hesap(KBank(Index_Bul(KBank, "a_hpidtahcek")).S_3Veri, "")
                If MUHKOP.Yeni_ID = 0 Then
                    Yeni_ID = MUHKOP.Yeni_ID
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = MUHKOP.zet_Bilgi
                    Return False
                End If
                KBank(Index_Bul(KBank, "a_hpidtahcek")).S_3Veri = MUHKOP.Yeni_ID

                MUHKOP.Init()
                MUHKOP.Kopyala_Hesap(KBank(Index_Bul(KBank, "a_hpidtahsen")).S_3Veri, "")
                If MUHKOP.Yeni_ID = 0 Then
                    Yeni_ID = MUHKOP.Yeni_ID
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = MUHKOP.zet_Bilgi
                    Return False
                End If
                KBank(Index_Bul(KBank, "a_hpidtahsen")).S_3Veri = MUHKOP.Yeni_ID

                MUHKOP.Init()
                MUHKOP.Kopyala_Hesap(KBank(Index_Bul(KBank, "a_hpidtemcek")).S_3Veri, "")
                If MUHKOP.Yeni_ID = 0 Then
                    Yeni_ID = MUHKOP.Yeni_ID
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = MUHKOP.zet_Bilgi
                    Return False
                End If
                KBank(Index_Bul(KBank, "a_hpidtemcek")).S_3Veri = MUHKOP.Yeni_ID

                MUHKOP.Init()
                MUHKOP.Kopyala_Hesap(KBank(Index_Bul(KBank, "a_hpidtemsen")).S_3Veri, "")
                If MUHKOP.Yeni_ID = 0 Then
                    Yeni_ID = MUHKOP.Yeni_ID
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = MUHKOP.zet_Bilgi
                    Return False
                End If
                KBank(Index_Bul(KBank, "a_hpidtemsen")).S_3Veri = MUHKOP.Yeni_ID

                MUHKOP.Init()
                MUHKOP.Kopyala_Hesap(KBank(Index_Bul(KBank, "a_hpidverilencek")).S_3Veri, "")
                If MUHKOP.Yeni_ID = 0 Then
                    Yeni_ID = MUHKOP.Yeni_ID
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = MUHKOP.zet_Bilgi
                    Return False
                End If
                KBank(Index_Bul(KBank, "a_hpidverilencek")).S_3Veri = MUHKOP.Yeni_ID

            End If

            ' Alan1 starts as Nothing, which VB treats as equal to "", so the first column takes
            ' the first branch and each later one is prefixed with ", ". Columns a_id then a_kod
            ' give "a_id, a_kod", and Tip_Don turns each value into text according to its column's
            ' type name.
            For i1 = 0 To KB_TBL.Columns.Count - 1

                If Alan1 = "" Then
                    Alan1 = KBank(i1).S_1Adi
                    Sor1_Deg = Tip_Don(KBank(i1).S_3Veri, KBank(i1).S_2Tip)
                Else
                    Alan1 = Alan1 & ", " & KBank(i1).S_1Adi
                    Sor1_Deg = Sor1_Deg & ", " & Tip_Don(KBank(i1).S_3Veri, KBank(i1).S_2Tip)
                End If

            Next i1

            Sor1 = ""
            Sor1 = "INSERT INTO " & KB_Yon & " ( "
            Sor1 = Sor1 & " " & Alan1
            Sor1 = Sor1 & " )"
            Sor1 = Sor1 & " Values ( "
            Sor1 = Sor1 & " " & Sor1_Deg
            Sor1 = Sor1 & " )"

            ' The insert runs on HB_SQL, and its Boolean result becomes zet_Islem, which picks the
            ' branch below.
            zet_Islem = eyaz.eyazdll4.SQL_KOS(HB_SQL, Sor1, True)

            If zet_Islem = True Then

                Yeni_ID = s
                zet_Sonuc = 0
                zet_Bilgi = "Kayıt Başarı İle Eklendi."

                ' This sets the return value without leaving, so the bankatakor copy below still
                ' runs. The results of those inserts are not checked, so they cannot change the
                ' True result.
                Kopyala_Banka = zet_Islem

                ' Reads through KB_SQL under the tfrm prefix, matching on the source bank's Id.
                Sor1 = "Select * " : Sor1 = Sor1 & "  From " & eyaz.eyazdll4.KUL.tfrm & "bankatakor"
                Sor1 = Sor1 & "  Where a_bankaid = " & Id
                KB_TBL = eyaz.eyazdll4.SQL_TABLO(KB_SQL, Sor1, "tablo", False, False, False)

                If KB_TBL.Rows.Count > 0 Then

                    Dim ABank As Bilgi_Deger()

                    ReDim ABank(KB_TBL.Columns.Count - 1)

                    ' Alan1 and Sor1_Deg are reset and ABank is cleared for each row, so each
                    ' INSERT holds only that row's columns.
                    For K = 0 To KB_TBL.Rows.Count - 1

                        Alan1 = ""
                        Sor1_Deg = ""
                        Call Temizle(ABank)

                        For i1 = 0 To KB_TBL.Columns.Count - 1
                            ABank(i1).S_1Adi = KB_TBL.Columns(i1).ColumnName
                            ABank(i1).S_2Tip = KB_TBL.Columns(i1).DataType.Name
                            ABank(i1).S_3Veri = eyaz.eyazdll4.NULA(KB_TBL, K, KB_TBL.Columns(i1).ColumnName)
                        Next i1

                        ' Only a_bankaid is rewritten, to the new bank id; every other column
                        ' keeps its source value.
                        ABank(Index_Bul(ABank, "a_bankaid")).S_3Veri = Yeni_ID

                        For i1 = 0 To KB_TBL.Columns.Count - 1

                            If Alan1 = "" Then
                                Alan1 = ABank(i1).S_1Adi
                                Sor1_Deg = Tip_Don(ABank(i1).S_3Veri, ABank(i1).S_2Tip)
                            Else
                                Alan1 = Alan1 & ", " & ABank(i1).S_1Adi
                                Sor1_Deg = Sor1_Deg & ", " & Tip_Don(ABank(i1).S_3Veri, ABank(i1).S_2Tip)
                            End If

                        Next i1

                        Sor1 = ""
                        Sor1 = "INSERT INTO " & eyaz.eyazdll4.KUL.yfrm & "bankatakor ( "
                        Sor1 = Sor1 & " " & Alan1
                        Sor1 = Sor1 & " )"
                        Sor1 = Sor1 & " Values ( "
                        Sor1 = Sor1 & " " & Sor1_Deg
                        Sor1 = Sor1 & " )"

                        eyaz.eyazdll4.SQL_KOS(HB_SQL, Sor1, True)

                    Next K

                End If

            Else

                ' Yeni_ID -1 marks a failed insert; zet_Islem is already False, so the function
                ' returns False.
                Yeni_ID = -1
                zet_Sonuc = 2
                zet_Bilgi = "SQL ekleme işlemi başarısız."
                Kopyala_Banka = zet_Islem

            End If

        End Function

    End Class

    Partial Public Class Cari_Kopyala

        ''' <summary>
        ''' Result fields named like the ones Kopyala_Banka sets: a success flag, a status code
        ''' starting at 0, and a message.
        ''' </summary>
        Public zet_Islem As Boolean
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String

        Public Yeni_ID As Long = 0

        ''' <summary>
        ''' Both strings start empty. Init copies their current values, so they must be set before
        ''' Init; reassigning them afterwards leaves XKB_SQL and XHB_SQL unchanged.
        ''' </summary>
        Public KB_SQL As String = ""
        Public HB_SQL As String = ""

        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

    End Class

End Class
