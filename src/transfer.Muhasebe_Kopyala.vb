' Copies one account of a dot-separated account plan from the KUL.tfrm-prefixed muhpln table into
' the KUL.yfrm-prefixed one on the KUL.Y_SQL connection, creating each missing parent level along
' the way. Callers set KB_SQL and HB_SQL, call Init, then call Kopyala_Hesap and read the outcome
' from the public fields. zet_Sonuc is 0 for success, 1 when the account already exists with the
' same name and type, and 2 for a conflict, a missing source row or a failed insert. At each
' level, a target row with the same code must have the same name; a type mismatch is resolved by
' updating the target's a_tur when allowed. A missing level is inserted with an id from MAX_HPLAN.
Partial Public Class transfer
    Public Class Muhasebe_Kopyala
        Public zet_Islem As Boolean
        ''' <summary>
        ''' Kopyala_Hesap sets 0 on success or when both keys are empty, 1 when the account already
        ''' exists, and 2 on a conflict, a missing source row or a failed insert.
        ''' </summary>
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String
        ''' <summary>
        ''' Target id of the full account code; also filled for result 1, 0 on conflicts and -1
        ''' after a failed insert.
        ''' </summary>
        Public Yeni_ID As Long = 0
        Public Yeni_Kod As String = ""
        ''' <summary>
        ''' KB_SQL and HB_SQL take effect only through Init, which copies them into XKB_SQL and
        ''' XHB_SQL.
        ''' </summary>
        Public KB_SQL As String = ""
        Public HB_SQL As String = ""

        ''' <summary>
        ''' Must run after KB_SQL and HB_SQL are assigned; assigning them again later does not
        ''' change the copies.
        ''' </summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

#Region "Yedekleme"


        ''' <summary>
        ''' The account is looked up by IDD when it is nonzero, otherwise by HKOD.
        ''' </summary>
        Public Function Kopyala_Hesap(IDD As Long, HKOD As String) As Boolean
            Dim i As Integer
            Dim dt_Kaynak, dt_Hedef, dt_HedefK As New DataTable
            Dim sSQL As String
            Dim tmpStr() As String
            Dim PPKOD As String = ""
            Dim Temp_Str As String = ""
            Dim Temp_Val As String = ""
            Dim Table_K As String = eyaz.eyazdll4.KUL.tfrm & "muhpln"
            Dim Table_H As String = eyaz.eyazdll4.KUL.yfrm & "muhpln"
            Dim XID As Long

            ' With both keys empty there is nothing to copy; this counts as success with id 0, and
            ' no query runs.
            If IDD = 0 And HKOD = "" Then
                Yeni_ID = 0
                Yeni_Kod = ""
                zet_Sonuc = 0
                zet_Bilgi = "Kayıt Başarı İle Eklendi."
                Return True
            End If

            'KAYNAKTAKİ VERİYİ OKU
            sSQL = ""
            sSQL = "SELECT a_id, a_kod, a_adi, a_tur, a_seviye, a_calis, a_borc, "
            sSQL &= " a_alacak, a_bakiye, a_bakiyetur, a_bloke, a_sinifkod, a_grupkod"
            sSQL &= " FROM " & Table_K
            If IDD <> 0 Then
                sSQL &= " WHERE a_id =" & IDD
            Else
                sSQL &= " WHERE a_kod = N'" & Replace(HKOD, "'", "''") & "'"
            End If
            dt_Kaynak = eyaz.eyazdll4.SQL_TABLO(sSQL, "T", False, False, False)
            ' A missing source row gives result 2, and the message shows IDD even when the lookup
            ' was by HKOD.
            If dt_Kaynak.Rows.Count = 0 Then
                Yeni_ID = 0
                Yeni_Kod = ""
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                zet_Bilgi &= vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                zet_Bilgi &= vbCrLf & " ID : " & IDD
                Return False
            End If
            '*******************************************
            '*******************************************
            'HEDEFTEKİ VERİYİ OKU
            sSQL = ""
            sSQL = "SELECT a_id, a_kod, a_adi, a_tur, a_seviye, a_calis, a_borc, "
            sSQL &= " a_alacak, a_bakiye, a_bakiyetur, a_bloke, a_sinifkod, a_grupkod"
            sSQL &= " FROM " & Table_H
            ' The target is matched by code only, since ids differ between the two tables.
            sSQL &= " WHERE a_kod = N'" & eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_kod").Replace("'", "''") & "'"
            dt_Hedef = eyaz.eyazdll4.SQL_TABLO(eyaz.eyazdll4.KUL.Y_SQL, sSQL, "T", False, False, False)
            If dt_Hedef.Rows.Count > 0 Then
                'ADI FARKLI ISE
                If eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_adi") <> eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_adi") Then
                    Yeni_ID = 0
                    Yeni_Kod = ""
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen verinin Kodu Aynı Adı Farklı Başka bir kayıt ile çakışması var."
                    zet_Bilgi &= vbCrLf & " ID  : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_id")
                    zet_Bilgi &= vbCrLf & " Kod : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_kod")
                    zet_Bilgi &= vbCrLf & " Adi : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_adi")
                    Return False
                End If
                'TUR FARKLI ISE
                If eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_tur") <> eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_tur") Then
                    'HEDEFDEKİ GRUP AÇIK ISE
                    If eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_tur") = "T" Then
                        'SEVİYE KONTROLÜ
                        sSQL = ""
                        sSQL = "SELECT   a_id, a_kod, a_adi"
                        sSQL &= " FROM " & Table_H
                        sSQL &= " WHERE  (a_kod LIKE '" & eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_kod").Replace("'", "''") & "%') AND (a_seviye <> 0)"
                        dt_HedefK = eyaz.eyazdll4.SQL_TABLO(eyaz.eyazdll4.KUL.Y_SQL, sSQL, "T", False, False, False)
                        If dt_HedefK.Rows.Count <> 0 Then
                            Yeni_ID = 0
                            Yeni_Kod = ""
                            zet_Islem = False
                            zet_Sonuc = 2
                            zet_Bilgi = "Yedeklenmek istenilen verinin Hesap Tur Çakışması Vardır."
                            zet_Bilgi &= vbCrLf & " ID  : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_id")
                            zet_Bilgi &= vbCrLf & " Kod : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_kod")
                            zet_Bilgi &= vbCrLf & " Adi : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_adi")
                            Return False
                        End If
                        'GRUP AÇIK ISE
                        sSQL = ""
                        sSQL = "UPDATE " & Table_H
                        sSQL &= " SET"
                        sSQL &= " a_tur='T'"
                        sSQL &= " WHERE a_id=" & eyaz.eyazdll4.NULN(dt_Hedef, 0, "a_id")
                        ' The update result is not checked, and execution continues to the level
                        ' loop.
                        eyaz.eyazdll4.SQL_KOS(eyaz.eyazdll4.KUL.Y_SQL, sSQL, False)
                    End If
                    'KAYNAKTAKİ KAPALI ISE
                    If eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_tur") = "A" Then
                        ' Source a_tur is 'A'. The target may switch to 'A' only while its
                        ' a_bakiye is exactly 0.
                        If eyaz.eyazdll4.NULD(dt_Hedef, 0, "a_bakiye") <> 0.0 Then
                            Yeni_ID = 0
                            Yeni_Kod = ""
                            zet_Islem = False
                            zet_Sonuc = 2
                            zet_Bilgi = "Yedeklenmek istenilen verinin Hesap Tur Çakışması Vardır."
                            zet_Bilgi &= vbCrLf & " ID  : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_id")
                            zet_Bilgi &= vbCrLf & " Kod : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_kod")
                            zet_Bilgi &= vbCrLf & " Adi : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_adi")
                            Return False
                        End If
                        'GRUP KAPALI ISE
                        sSQL = ""
                        sSQL = "UPDATE " & Table_H
                        sSQL &= " SET"
                        sSQL &= " a_tur='A'"
                        sSQL &= " WHERE a_id=" & eyaz.eyazdll4.NULN(dt_Hedef, 0, "a_id")
                        eyaz.eyazdll4.SQL_KOS(eyaz.eyazdll4.KUL.Y_SQL, sSQL, False)
                    End If
                Else
                    'KAYIT ZATEN VAR
                    Yeni_ID = eyaz.eyazdll4.NULN(dt_Hedef, 0, "a_id")
                    ' The same code, name and type already exist in the target. The existing id
                    ' and code are handed back with result 1, and the method returns False without
                    ' copying.
                    Yeni_Kod = eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_kod")
                    zet_Islem = False
                    zet_Sonuc = 1
                    zet_Bilgi = "Kayıt Zaten Var.."
                    Return False
                End If
            End If
            ' Example: a_kod '120.01.005' gives the levels '120', '120.01' and '120.01.005',
            ' handled parent first so each parent exists before its child; the last pass checks
            ' the full code again.
            tmpStr = eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_kod").Split(".")
            '*******************************************
            '*******************************************

            For i = 0 To tmpStr.Length - 1
                ' PPKOD grows by one segment per pass.
                If i = 0 Then
                    PPKOD = tmpStr(i)
                Else
                    PPKOD &= "." & tmpStr(i)
                End If
                'KAYNAKTAKİ VERİYİ OKU
                sSQL = ""
                sSQL = "SELECT a_id, a_kod, a_adi, a_tur, a_seviye, a_calis, a_borc, "
                sSQL &= " a_alacak, a_bakiye, a_bakiyetur, a_bloke, a_sinifkod, a_grupkod"
                sSQL &= " FROM " & Table_K
                sSQL &= " WHERE a_kod = N'" & PPKOD.Replace("'", "''") & "'"
                dt_Kaynak = eyaz.eyazdll4.SQL_TABLO(sSQL, "T", False, False, False)
                'HEDEFTEKİ VERİYİ OKU
                sSQL = ""
                sSQL = "SELECT a_id, a_kod, a_adi, a_tur, a_seviye, a_calis, a_borc, "
                sSQL &= " a_alacak, a_bakiye, a_bakiyetur, a_bloke, a_sinifkod, a_grupkod"
                sSQL &= " FROM " & Table_H
                sSQL &= " WHERE a_kod = N'" & PPKOD.Replace("'", "''") & "'"
                ' dt_Hedef is read before any insert at this level, so after the loop its row
                ' count tells whether the full code already existed.
                dt_Hedef = eyaz.eyazdll4.SQL_TABLO(eyaz.eyazdll4.KUL.Y_SQL, sSQL, "T", False, False, False)
                'SORUN YOKSA
                If dt_Hedef.Rows.Count > 0 Then
                    'ADI FARKLI ISE
                    If eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_adi") <> eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_adi") Then
                        Yeni_ID = 0
                        Yeni_Kod = ""
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = "Yedeklenmek istenilen verinin Kodu Aynı Adı Farklı Başka bir kayıt ile çakışması var."
                        zet_Bilgi &= vbCrLf & " ID  : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_id")
                        zet_Bilgi &= vbCrLf & " Kod : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_kod")
                        zet_Bilgi &= vbCrLf & " Adi : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_adi")
                        Return False
                    End If
                    'TUR FARKLI ISE
                    If eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_tur") <> eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_tur") Then
                        'HEDEFDEKİ GRUP AÇIK ISE
                        If eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_tur") = "T" Then
                            'SEVİYE KONTROLÜ
                            sSQL = ""
                            sSQL = "SELECT   a_id, a_kod, a_adi"
                            sSQL &= " FROM " & Table_H
                            sSQL &= " WHERE  (a_kod LIKE '" & PPKOD.Replace("'", "''") & "%') AND (a_seviye <> 0)"
                            dt_HedefK = eyaz.eyazdll4.SQL_TABLO(eyaz.eyazdll4.KUL.Y_SQL, sSQL, "T", False, False, False)
                            If dt_HedefK.Rows.Count <> 0 Then
                                Yeni_ID = 0
                                Yeni_Kod = ""
                                zet_Islem = False
                                zet_Sonuc = 2
                                zet_Bilgi = "Yedeklenmek istenilen verinin Hesap Tur Çakışması Vardır."
                                zet_Bilgi &= vbCrLf & " ID  : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_id")
                                zet_Bilgi &= vbCrLf & " Kod : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_kod")
                                zet_Bilgi &= vbCrLf & " Adi : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_adi")
                                Return False
                            End If
                            'GRUP AÇIK ISE
                            sSQL = ""
                            sSQL = "UPDATE " & Table_H
                            sSQL &= " SET"
                            sSQL &= " a_tur='T'"
                            sSQL &= " WHERE a_id=" & eyaz.eyazdll4.NULN(dt_Hedef, 0, "a_id")
                            ' A parent's type is changed in place, the same way as for the full
                            ' code above.
                            eyaz.eyazdll4.SQL_KOS(eyaz.eyazdll4.KUL.Y_SQL, sSQL, False)
                        End If
                        'KAYNAKTAKİ KAPALI ISE
                        If eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_tur") = "A" Then
                            If eyaz.eyazdll4.NULD(dt_Hedef, 0, "a_bakiye") <> 0.0 Then
                                Yeni_ID = 0
                                Yeni_Kod = ""
                                zet_Islem = False
                                zet_Sonuc = 2
                                zet_Bilgi = "Yedeklenmek istenilen verinin Hesap Tur Çakışması Vardır."
                                zet_Bilgi &= vbCrLf & " ID  : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_id")
                                zet_Bilgi &= vbCrLf & " Kod : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_kod")
                                zet_Bilgi &= vbCrLf & " Adi : " & eyaz.eyazdll4.NULA(dt_Hedef, 0, "a_adi")
                                Return False
                            End If
                            'GRUP KAPALI ISE
                            sSQL = ""
                            sSQL = "UPDATE " & Table_H
                            sSQL &= " SET"
                            sSQL &= " a_tur='A'"
                            sSQL &= " WHERE a_id=" & eyaz.eyazdll4.NULN(dt_Hedef, 0, "a_id")
                            eyaz.eyazdll4.SQL_KOS(eyaz.eyazdll4.KUL.Y_SQL, sSQL, False)
                        End If
                    End If
                Else
                    'HEDEF DB DEKİ AYNISINDAN YOKSA
                    Dim B_SQL As String = eyaz.eyazdll4.B_SQL
                    Dim B_TEKLIF As String = eyaz.eyazdll4.KUL.tfrm
                    ' MAX_HPLAN is called with B_SQL and KUL.tfrm pointing at the target, so the
                    ' new id is computed with target settings; both are restored before the
                    ' insert.
                    eyaz.eyazdll4.B_SQL = eyaz.eyazdll4.KUL.Y_SQL
                    eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
                    XID = eyaz.eyazdll4.TSAY.MAX_HPLAN(1)
                    eyaz.eyazdll4.B_SQL = B_SQL
                    eyaz.eyazdll4.KUL.tfrm = B_TEKLIF


                    'ELEMANI EKLE
                    '************************************
                    Dim j As Integer
                    Dim t2() As Bilgi_Deger
                    ReDim t2(dt_Kaynak.Columns.Count - 1)
                    Temizle(t2)
                    For j = 0 To dt_Kaynak.Columns.Count - 1
                        t2(j).S_1Adi = dt_Kaynak.Columns(j).ColumnName
                        t2(j).S_2Tip = dt_Kaynak.Columns(j).DataType.Name
                        t2(j).S_3Veri = eyaz.eyazdll4.NULA(dt_Kaynak, 0, dt_Kaynak.Columns(j).ColumnName)
                    Next
                    ' Every selected column, balances included, is copied as read from the source,
                    ' except a_id, which takes XID.
                    t2(Index_Bul(t2, "a_id")).S_3Veri = XID

                    Temp_Str = ""
                    Temp_Val = ""
                    For j = 0 To dt_Kaynak.Columns.Count - 1
                        If Temp_Str = "" Then
                            Temp_Str = t2(j).S_1Adi
                            Temp_Val = Tip_Don(t2(j).S_3Veri, t2(j).S_2Tip)
                        Else
                            Temp_Str &= ", " & t2(j).S_1Adi
                            Temp_Val &= ", " & Tip_Don(t2(j).S_3Veri, t2(j).S_2Tip)
                        End If
                    Next

                    sSQL = ""
                    sSQL = "INSERT INTO " & Table_H & " ( "
                    sSQL &= " " & Temp_Str
                    sSQL &= " )"
                    sSQL &= " Values ( "
                    sSQL &= " " & Temp_Val
                    sSQL &= " )"
                    zet_Islem = eyaz.eyazdll4.SQL_KOS(eyaz.eyazdll4.KUL.Y_SQL, sSQL, True)

                    ' A failed insert stops the loop with result 2 and Yeni_ID -1; parents
                    ' inserted in earlier passes remain.
                    If zet_Islem = False Then
                        Yeni_Kod = ""
                        Yeni_ID = -1
                        zet_Sonuc = 2
                        zet_Bilgi = "SQL ekleme işlemi başarısız."
                        Return False
                    End If
                    '************************************
                    '************************************
                End If

            Next
            ' Yeni_ID takes the target id of the last level, which is the full code. After the loop
            ' dt_Kaynak holds the row of the last level, which is the full code.
            Yeni_ID = XID
            ' Example: if '120.01.005' was missing and inserted in the last pass, dt_Hedef has no
            ' rows and Yeni_ID keeps that pass's XID; if it existed and only its type changed, the
            ' target's own id is used.
            If dt_Hedef.Rows.Count > 0 Then Yeni_ID = eyaz.eyazdll4.NULN(dt_Hedef, 0, "a_id")
            Yeni_Kod = eyaz.eyazdll4.NULA(dt_Kaynak, 0, "a_kod")
            zet_Sonuc = 0
            zet_Bilgi = "Kayıt Başarı İle Eklendi."
            Return True
        End Function

#End Region
    End Class
End Class
