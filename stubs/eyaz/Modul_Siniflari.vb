' Stand-in for the eyaz library: the classes that the program names under eyaz.eyazdll4 (TERS_ISLEM, IZGARA,
' IZGARA2, Kul_Param, CCARD, Cek_Seyir, CA_KART, bilgi), written from their callers; they read and write the
' firm's and period's tables through stubs/sqlserver.
Imports SqlServer

Namespace eyaz

    Partial Public Module eyazdll4

        ''' <summary>
        ''' The account movement that a document leaves behind (a row of the period's nakitgc): T03_T_ID is the
        ''' account (customer, or cash/bank as ODE_TUR says), T11_YER_ID/T12_YER_TUR the document it belongs to.
        ''' </summary>
        Public Class TERS_ISLEM
            Public T00_TERS_ID As Long
            Public T03_T_ID As Long
            Public T04_ISLEM_NO As String = ""
            Public T05_BELGE_NO As String = ""
            Public T06_REF_ID As Long
            Public T07_TARIH As String = ""
            Public T08_ACK As String = ""
            Public T09_MEBLA As Double
            Public T10_YER As String = ""
            Public T11_YER_ID As Long
            Public T12_YER_TUR As Long
            Public T13_TIP As String = ""
            Public T14_VTARIH As String = ""
            Public T15_D_ID As Long
            Public T16_D_TUT As Double
            Public T17_D_KUR As Double = 1
            Public T18_SUBE_ID As Long
            ''' <summary>Normal: a customer account; Kasa: a cash box; Banka: a bank account.</summary>
            Public ODE_TUR As String = "Normal"

            ''' <summary>Purchases and credit notes (12, 13, 23) and a cash box paying into a bank (26) credit the account (C); the other types debit it (G).</summary>
            Friend Shared Function GC_Bul(ByVal tur As Long) As String
                Select Case tur
                    Case 12, 13, 23, 26, 27, 29, 30
                        Return If(tur = 27 OrElse tur = 29, "G", "C")
                    Case Else
                        Return "G"
                End Select
            End Function

            Private Function Alanlar(ByVal tur As Long, ByVal id As Long, ByVal yeni As Boolean) As Dictionary(Of String, Object)
                Dim a As New Dictionary(Of String, Object)
                If yeni Then
                    a("a_tur") = tur : a("a_id") = id : a("a_gc") = GC_Bul(tur)
                    a(Hesap_Kolonu(tur)) = T03_T_ID
                    a("a_yer") = T10_YER : a("a_yerid") = T11_YER_ID : a("a_yertur") = T12_YER_TUR : a("a_tip") = T13_TIP
                End If
                a("a_islemno") = T04_ISLEM_NO : a("a_belgeno") = T05_BELGE_NO : a("a_ref_id") = T06_REF_ID
                a("a_tarih") = Kayit.Tarih(T07_TARIH) : a("a_vtarih") = Kayit.Tarih(If(T14_VTARIH = "", T07_TARIH, T14_VTARIH))
                a("a_ack") = T08_ACK : a("a_mebla") = T09_MEBLA
                a("a_did") = T15_D_ID : a("a_dtut") = If(T16_D_TUT = 0, T09_MEBLA, T16_D_TUT) : a("a_dkur") = If(T17_D_KUR = 0, 1, T17_D_KUR)
                a("a_sube_id") = T18_SUBE_ID
                Kayit.Damga(a, yeni)
                Return a
            End Function

            ''' <summary>The account's column: ODE_TUR's, or a bank slip's counter account (a cash box for 25 / 26, also when a loan is paid from it, the other bank for a transfer 67 / 68).</summary>
            Private Function Hesap_Kolonu(ByVal tur As Long) As String
                Dim Tur_ As String = UCase(ODE_TUR)
                If (T10_YER = "BANKA" OrElse T10_YER = "BNKKRD") AndAlso (tur = 25 OrElse tur = 26) Then Tur_ = "KASA"
                If T10_YER = "BANKA" AndAlso (tur = 67 OrElse tur = 68) Then Tur_ = "BANKA"
                Select Case Tur_
                    Case "KASA" : Return "a_kasa_id"
                    Case "BANKA" : Return "a_banka_id"
                    Case Else : Return "a_cari_id"
                End Select
            End Function

            ''' <summary>
            ''' Writes the account's movement of document T11_YER_ID of type tur (a_yertur / a_yerid) under its own type and
            ''' number: a document that sends money or goods out (maxid a_gc C) debits the account, a customer's debit note
            ''' (24), money into a cash box (29) or bank (90); one that takes in (G) credits it (23, 30, 91).
            ''' </summary>
            Public Function EKLE(ByVal tur As Long) As Boolean
                Try
                    Dim a = Alanlar(tur, 0, True)
                    Dim Gc As String = NULA(Kayit.Oku("SELECT a_gc FROM " & KUL.tper & "maxid WHERE a_id = @T", "@T", tur), 0, "a_gc")
                    Dim Borc As Boolean = If(Gc = "", GC_Bul(tur) = "G", Gc = "C")
                    Select Case Hesap_Kolonu(tur)
                        Case "a_kasa_id" : a("a_tur") = If(Borc, 29, 30)
                        Case "a_banka_id" : a("a_tur") = If(Borc, 90, 91)
                        Case Else : a("a_tur") = If(Borc, 24, 23)
                    End Select
                    a("a_gc") = If(Borc, "G", "C")
                    T00_TERS_ID = Kayit.Yeni_No(CLng(a("a_tur")))
                    a("a_id") = T00_TERS_ID
                    Return Kayit.Ekle(KUL.tper & "nakitgc", a) > 0
                Catch ex As Exception
                    Return False
                End Try
            End Function

            ''' <summary>Writes a customer dekont of type tur under a new number, kept in T00_TERS_ID.</summary>
            Public Function CARI_EKLE(ByVal tur As Long) As Boolean
                Try
                    T00_TERS_ID = Kayit.Yeni_No(tur)
                    If T00_TERS_ID = 0 Then Return False
                    Dim a = Alanlar(tur, T00_TERS_ID, True)
                    If T04_ISLEM_NO = "" Then a("a_islemno") = tur & "-" & T00_TERS_ID
                    Return Kayit.Ekle(KUL.tper & "nakitgc", a) > 0
                Catch ex As Exception
                    Return False
                End Try
            End Function

            ''' <summary>Changes the movement that document (tur, id) left behind.</summary>
            Public Function GUNCELLE(ByVal tur As Long, ByVal id As Long) As Boolean
                Try
                    Dim a = Alanlar(tur, id, False)
                    a.Remove("a_ref_id")
                    If T03_T_ID <> 0 Then a(Hesap_Kolonu(tur)) = T03_T_ID
                    Return Kayit.Guncelle(KUL.tper & "nakitgc", a, "a_yertur = @YT AND a_yerid = @YI AND NOT (a_tur = @YT AND a_id = @YI)", "@YT", tur, "@YI", id) >= 0
                Catch ex As Exception
                    Return False
                End Try
            End Function

            ''' <summary>Removes the customer's movement (23 / 24) of document (tur, id), or customer voucher (tur, id) itself as CARI_EKLE wrote it.</summary>
            Public Function ISLEM_SIL(ByVal tur As Long, ByVal id As Long) As Boolean
                Try
                    Kayit.Sil(KUL.tper & "nakitgc", "a_tur IN (23, 24) AND ((a_yertur = @T AND a_yerid = @I) OR (a_tur = @T AND a_id = @I))", "@T", tur, "@I", id)
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End Function
        End Class

        ''' <summary>Column setup for a DataGridView (IZGARA2) in the program's way.</summary>
        Public Class IZGARA2
            Friend Shared Function Hiza(ByVal h As Object) As DataGridViewContentAlignment
                If h Is Nothing Then Return DataGridViewContentAlignment.NotSet
                If TypeOf h Is X_Kolon_Tur.Text Then
                    Return If(CType(h, X_Kolon_Tur.Text) = X_Kolon_Tur.Text.Numeric, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleLeft)
                End If
                ' HorzAlignment (this library's or DevExpress's) by its name
                If TypeOf h Is [Enum] AndAlso h.GetType.Name = "HorzAlignment" Then
                    Select Case h.ToString
                        Case "Near" : Return DataGridViewContentAlignment.MiddleLeft
                        Case "Center" : Return DataGridViewContentAlignment.MiddleCenter
                        Case "Far" : Return DataGridViewContentAlignment.MiddleRight
                        Case Else : Return DataGridViewContentAlignment.NotSet
                    End Select
                End If
                If TypeOf h Is HorzAlignment OrElse TypeOf h Is DevExpress.Utils.HorzAlignment Then
                    Select Case CInt(h)
                        Case 3 : Return DataGridViewContentAlignment.MiddleRight
                        Case 2 : Return DataGridViewContentAlignment.MiddleCenter
                        Case 1 : Return DataGridViewContentAlignment.MiddleLeft
                        Case Else : Return DataGridViewContentAlignment.NotSet
                    End Select
                End If
                Select Case CInt(h)
                    Case 4, 64, 1024 : Return DataGridViewContentAlignment.MiddleRight
                    Case 2, 32, 512 : Return DataGridViewContentAlignment.MiddleCenter
                    Case 0 : Return DataGridViewContentAlignment.NotSet
                    Case Else : Return DataGridViewContentAlignment.MiddleLeft
                End Select
            End Function

            Public Function Kolon_Ekle(ByVal DGV As DataGridView, ByVal Tur As String, ByVal Sira As Integer, ByVal Baslik As String, ByVal Alan As String,
                                       ByVal Genislik As Integer, ByVal Uzunluk As Integer, Optional ByVal Varsayilan As String = "", Optional ByVal Format As String = "",
                                       Optional ByVal Hizasi As Object = Nothing, Optional ByVal SaltOkunur As Boolean = False, Optional ByVal Gorunur As Boolean = True,
                                       Optional ByVal Arka As Color = Nothing, Optional ByVal Yazi As Color = Nothing,
                                       Optional ByVal Siralama As DataGridViewColumnSortMode = DataGridViewColumnSortMode.Automatic, Optional ByVal Yazi_Tipi As Font = Nothing) As DataGridViewColumn
                Dim k As DataGridViewColumn
                If UCase(Trim(Tur)).StartsWith("CH") Then
                    k = New DataGridViewCheckBoxColumn With {.TrueValue = 1, .FalseValue = 0}
                Else
                    k = New DataGridViewTextBoxColumn With {.MaxInputLength = If(Uzunluk > 0, Uzunluk, 32767)}
                End If
                k.Name = Alan : k.DataPropertyName = Alan : k.HeaderText = Baslik
                k.Width = Math.Max(Genislik, 5) : k.ReadOnly = SaltOkunur : k.Visible = Gorunur : k.SortMode = Siralama
                If Not Arka.IsEmpty Then k.DefaultCellStyle.BackColor = Arka
                If Not Yazi.IsEmpty Then k.DefaultCellStyle.ForeColor = Yazi
                If Format <> "" Then k.DefaultCellStyle.Format = Format
                Dim h = Hiza(Hizasi)
                If h <> DataGridViewContentAlignment.NotSet Then k.DefaultCellStyle.Alignment = h
                If Varsayilan <> "" Then k.DefaultCellStyle.NullValue = Varsayilan
                If Yazi_Tipi IsNot Nothing Then k.DefaultCellStyle.Font = Yazi_Tipi
                If DGV.Columns.Contains(Alan) Then DGV.Columns.Remove(Alan)
                DGV.Columns.Insert(Math.Min(Math.Max(Sira, 0), DGV.Columns.Count), k)
                Return k
            End Function

            ''' <summary>The same without a length.</summary>
            Public Function Kolon_Ekle(ByVal DGV As DataGridView, ByVal Tur As String, ByVal Sira As Integer, ByVal Baslik As String, ByVal Alan As String,
                                       ByVal Genislik As Integer, ByVal Varsayilan As String, ByVal Format As String, ByVal Hizasi As Object,
                                       ByVal SaltOkunur As Boolean, ByVal Gorunur As Boolean, ByVal Arka As Color, ByVal Yazi As Color,
                                       ByVal Siralama As DataGridViewColumnSortMode, Optional ByVal Yazi_Tipi As Font = Nothing) As DataGridViewColumn
                Return Kolon_Ekle(DGV, Tur, Sira, Baslik, Alan, Genislik, 0, Varsayilan, Format, Hizasi, SaltOkunur, Gorunur, Arka, Yazi, Siralama, Yazi_Tipi)
            End Function
        End Class

        ''' <summary>Column setup for the older DataGrid (a table style mapped to one table name), and for a DataGridView like IZGARA2.</summary>
        Public Class IZGARA
            Inherits IZGARA2
            Private ReadOnly Stil As New DataGridTableStyle

            ''' <summary>Starts a table style for the table named Tablo_Adi, rows Satir_Yuksekligi high.</summary>
            Public Sub Yeni(ByVal Tablo_Adi As String, Optional ByVal Satir_Yuksekligi As Integer = 0)
                Stil.MappingName = Tablo_Adi
                Stil.GridColumnStyles.Clear()
                Stil.PreferredRowHeight = If(Satir_Yuksekligi > 0, Satir_Yuksekligi, Stil.PreferredRowHeight)
            End Sub

            Public Overloads Sub Kolon_Ekle(ByVal Baslik As String, ByVal Alan As String, ByVal Genislik As Integer, ByVal Bos_Metin As String, ByVal Format As String,
                                  ByVal Hizasi As Integer, ByVal Gorunur As Boolean, Optional ByVal Uzunluk As Integer = 0)
                Dim k As New DataGridTextBoxColumn With {.HeaderText = Baslik, .MappingName = Alan, .Width = If(Gorunur, Genislik, 0),
                    .NullText = Bos_Metin, .Format = Format}
                Dim h = Hiza(Hizasi)
                If h = DataGridViewContentAlignment.MiddleRight Then k.Alignment = HorizontalAlignment.Right
                If h = DataGridViewContentAlignment.MiddleCenter Then k.Alignment = HorizontalAlignment.Center
                If Uzunluk > 0 Then k.TextBox.MaxLength = Uzunluk
                Stil.GridColumnStyles.Add(k)
            End Sub

            ''' <summary>Gives the style to the grid: read-only or not, with its caption.</summary>
            Public Sub Yukle(ByVal DG As DataGrid, ByVal SaltOkunur As Boolean, ByVal Baslik As String, Optional ByVal Baslik_Gorunur As Boolean = True)
                DG.TableStyles.Clear()
                DG.TableStyles.Add(Stil)
                DG.ReadOnly = SaltOkunur
                DG.CaptionText = Baslik
                DG.CaptionVisible = Baslik_Gorunur OrElse Baslik <> ""
            End Sub
        End Class

        ''' <summary>
        ''' A user's own settings (window sizes, chosen printers ...) kept in tbl_kulparam, one row per user and setting code.
        ''' </summary>
        Public Class Kul_Param
            Public Class Kul_Param_Veri
                Public a_1kulid As Long
                Public a_2kod As String = ""
                Public a_3grup As String = ""
                Public a_4sdeger As String = ""
                Public a_5ldeger As Long
                Public a_6ideger As Long
                Public a_7ack As String = ""
            End Class
            Public Veri As New Kul_Param_Veri

            ''' <summary>Reads the setting Kod of user Kul into Veri; False when it was never stored.</summary>
            Public Function Bul(ByVal Kul As Long, ByVal Kod As String) As Boolean
                Veri = New Kul_Param_Veri With {.a_1kulid = Kul, .a_2kod = Kod}
                Try
                    Dim t = Kayit.Oku("SELECT * FROM tbl_kulparam WHERE a_1kulid = @K AND a_2kod = @D", "@K", Kul, "@D", Kod)
                    If t.Rows.Count = 0 Then Return False
                    Veri.a_3grup = NULA(t, 0, "a_3grup")
                    Veri.a_4sdeger = NULA(t, 0, "a_4sdeger")
                    Veri.a_5ldeger = CLng(NULN(t, 0, "a_5ldeger"))
                    Veri.a_6ideger = CLng(NULN(t, 0, "a_6ideger"))
                    Veri.a_7ack = NULA(t, 0, "a_7ack")
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End Function

            ''' <summary>Stores the setting Kod of user Kul (a new row, or the one there changed).</summary>
            Public Function Ekle_Guncelle(ByVal Kul As Long, ByVal Kod As String, ByVal Grup As String, ByVal SDeger As String,
                                          ByVal LDeger As Long, ByVal IDeger As Long, Optional ByVal Ack As String = "") As Boolean
                Try
                    Dim a As New Dictionary(Of String, Object) From {{"a_3grup", Grup}, {"a_4sdeger", SDeger}, {"a_5ldeger", LDeger}, {"a_6ideger", IDeger}, {"a_7ack", Ack}}
                    If Kayit.Guncelle("tbl_kulparam", a, "a_1kulid = @K AND a_2kod = @D", "@K", Kul, "@D", Kod) = 0 Then
                        a("a_1kulid") = Kul : a("a_2kod") = Kod
                        Kayit.Ekle("tbl_kulparam", a)
                    End If
                    Veri = New Kul_Param_Veri With {.a_1kulid = Kul, .a_2kod = Kod, .a_3grup = Grup, .a_4sdeger = SDeger, .a_5ldeger = LDeger, .a_6ideger = IDeger, .a_7ack = Ack}
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End Function
        End Class

        ''' <summary>A cheque or note card (the period's cskart) found by its id.</summary>
        Public Class CCARD
            Public Veri As DataTable
            Public ID As Long
            Public Function BUL_ID(ByVal Id As Object) As Boolean
                Try
                    Veri = Kayit.Oku("SELECT * FROM " & KUL.tper & "cskart WHERE a_id = @I", "@I", CLng(Val(Id)))
                    ID = If(Veri.Rows.Count > 0, CLng(Val(Id)), 0)
                    Return Veri.Rows.Count > 0
                Catch ex As Exception
                    Return False
                End Try
            End Function
        End Class

        ''' <summary>One step in the history of a cheque or note slip (the firm's bordroseyir, a_tur and a_masterid naming the slip).</summary>
        Public Class Cek_Seyir
            Public C_TUR As String = ""
            Public C_MASTERID As Long
            Public C_ID As Long
            Public C_DURUM As String = ""
            Public C_TARIH As String = ""
            Public C_ACIKLAMA As String = ""

            Public Function EKLE_cek_seyir() As Boolean
                Try
                    Dim a As New Dictionary(Of String, Object) From {{"a_tur", C_TUR}, {"a_masterid", C_MASTERID}, {"a_id", C_ID}, {"a_durum", C_DURUM},
                        {"a_tarih", Kayit.Tarih(C_TARIH)}, {"a_ack", C_ACIKLAMA}}
                    Kayit.Damga(a, True)
                    Return Kayit.Ekle(KUL.tfrm & "bordroseyir", a) > 0
                Catch ex As Exception
                    Return False
                End Try
            End Function
        End Class

        ''' <summary>A customer card read by its code into CARI.</summary>
        Public Class Cari_Bilgi_Karti
            Public Class Cari_Karti
                Public C00_id As Long
                Public C01_kod As String = ""
                Public C02_adi As String = ""
                Public C06_fadres1 As String = ""
                Public C07_fadres2 As String = ""
                Public C08_fadres3 As String = ""
                Public C09_ftel As String = ""
                Public C10_ffax As String = ""
                Public C12_fsehir As String = ""
            End Class
            Public CARI As New Cari_Karti
            ''' <summary>Whether the last BUL_KOD found the card.</summary>
            Public BULDUK_MU As Boolean

            Public Function BUL_KOD(ByVal Kod As Object) As Boolean
                CARI = New Cari_Karti
                BULDUK_MU = False
                Try
                    Dim t = Kayit.Oku("SELECT * FROM " & KUL.tfrm & "cari WHERE a_kod = @K", "@K", CStr(Kod))
                    If t.Rows.Count = 0 Then Return False
                    CARI.C00_id = CLng(NULN(t, 0, "a_id")) : CARI.C01_kod = NULA(t, 0, "a_kod") : CARI.C02_adi = NULA(t, 0, "a_adi")
                    CARI.C06_fadres1 = NULA(t, 0, "a_fadres1") : CARI.C07_fadres2 = NULA(t, 0, "a_fadres2") : CARI.C08_fadres3 = NULA(t, 0, "a_fadres3")
                    CARI.C09_ftel = NULA(t, 0, "a_ftel") : CARI.C10_ffax = NULA(t, 0, "a_ffax") : CARI.C12_fsehir = NULA(t, 0, "a_fsehir")
                    BULDUK_MU = True
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End Function
        End Class

        ''' <summary>The customer card reader the address labels use.</summary>
        Public CA_KART As New Cari_Bilgi_Karti

        ''' <summary>
        ''' The library's information window: the program keeps one (genel.BP) and lists it among its forms
        ''' (Ana.Lisan_Cevrimi); nothing reads or sets anything on it.
        ''' </summary>
        Public Class bilgi
            Inherits Form
            Public Sub New()
                Text = "Bilgi"
                StartPosition = FormStartPosition.CenterScreen
            End Sub
        End Class

    End Module

End Namespace
