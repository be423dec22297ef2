' A reusable code-and-name picker whose lookup kind is set by the string in T_BASLIK.Tag. That
' string picks both the search dialog and the database table. T_Kod can be filled in three ways:
' from the button, by pressing F3 in the box, or by typing a code and leaving the box. Each way
' leaves the code in T_Kod.Text, the name in T_Adi.Text and the record id in T_Kod.Tag. Callers
' read those three values back through T_TId, T_TKodu and T_TAdi.
Imports eyaz.eyazdll4

Public Class HL_LISTE
    ''' <summary>
    ''' Returns the id kept in T_Kod.Tag. The tag is set by a dialog pick or a lookup on leaving the
    ''' box, and is cleared to "" when a current-account code is not found or not allowed.
    ''' </summary>
    Public Function T_TId() As String
        Return T_Kod.Tag
    End Function
    Public Function T_TKodu() As String
        Return T_Kod.Text
    End Function
    Public Function T_TAdi() As String
        Return T_Adi.Text
    End Function
    Private Sub HL_KASA_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
    Private Sub HL_KASA_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub
    ''' <summary>
    ''' Opens the search dialog for the current lookup kind and copies the chosen record into the
    ''' boxes. PT is late-bound, so KOD, ADI, ID and YUKLE are resolved on the dialog at run time.
    ''' </summary>
    Private Sub T_Button_Click(sender As Object, e As EventArgs) Handles T_Button.Click
        Dim PT As New Object
        Dim SEC_SF As String = ""
        SEC_SF = T_BASLIK.Tag
        ' CARI_Y and STOK_Y use their own dialog classes. Every other listed kind uses the shared
        ' A_YARDIM dialog, loaded with the same key string.
        Select Case SEC_SF
            Case "CARI_Y"
                PT = New CARI_Y
            Case "KASA_Y"
                PT = New A_YARDIM
                PT.YUKLE("KASA_Y")
            Case "BANKA_Y"
                PT = New A_YARDIM
                PT.YUKLE("BANKA_Y")
            Case "STOK_Y"
                PT = New STOK_Y
            Case "STOKTUR_Y"
                PT = New A_YARDIM
                PT.YUKLE("STOKTUR_Y")
            Case "DOVIZ_Y"
                PT = New A_YARDIM
                PT.YUKLE("DOVIZ_Y")
            Case "AMBAR_Y"
                PT = New A_YARDIM
                PT.YUKLE("AMBAR_Y")
            Case "FIRMA_Y"
                PT = New A_YARDIM
                PT.yukle("FIRMA_Y")
            Case "HPLAN_Y"
                PT = New A_YARDIM
                PT.yukle("HPLAN_Y")
            Case "ID_DEPAR_Y"
                PT = New A_YARDIM
                PT.YUKLE("ID_DEPAR_Y")
            Case "idsinif_Y"
                PT = New A_YARDIM
                PT.YUKLE("idsinif_Y")
            Case "KULLANICI_Y"
                PT = New A_YARDIM
                PT.yukle("KULLANICI_Y")
            Case "ODETUR_Y"
                PT = New A_YARDIM
                PT.yukle("ODETUR_Y")
            Case "OTV_Y"
                PT = New A_YARDIM
                PT.YUKLE("OTV_Y")
            Case "PERSONEL_Y"
                PT = New A_YARDIM
                PT.YUKLE("PERSONEL_Y")
            Case "STOKTUR1_Y"
                PT = New A_YARDIM
                PT.YUKLE("STOKTUR1_Y")
            Case "STOKTUR2_Y"
                PT = New A_YARDIM
                PT.YUKLE("STOKTUR2_Y")
            Case "YAYIN_EVI_Y"
                PT = New A_YARDIM
                PT.YUKLE("YAYIN_EVI_Y")
            Case "YAZAR_Y"
                PT = New A_YARDIM
                PT.YUKLE("YAZAR_Y")
            Case "AVUKAT_Y"
                PT = New A_YARDIM
                PT.YUKLE("AVUKAT_Y")

            ' An empty or unknown tag falls back to the current-account dialog.
            Case Else
                PT = New CARI_Y
        End Select
        PT.ShowDialog()
        ' An empty KOD means nothing was chosen, so the existing code, name and id are kept.
        If PT.KOD <> "" Then
            T_Kod.Text = PT.KOD
            T_Adi.Text = PT.ADI
            T_Kod.Tag = PT.ID
        End If
        PT.Dispose()
        T_Kod.Focus()
    End Sub
    Private Sub T_Kod_TextChanged(sender As Object, e As EventArgs) Handles T_Kod.TextChanged
    End Sub
    ''' <summary>
    ''' Only F3 reacts here. It opens the same dialogs as the button, but it can first pass the
    ''' typed text to the dialog as a search value.
    ''' </summary>
    Private Sub T_Kod_KeyDown(sender As Object, e As KeyEventArgs) Handles T_Kod.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim SEC_SF As String = ""
            Dim PT As New Object
            SEC_SF = T_BASLIK.Tag
            Select Case SEC_SF
                Case "CARI_Y"
                    PT = New CARI_Y
                Case "KASA_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("KASA_Y")
                Case "BANKA_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("BANKA_Y")
                Case "STOK_Y"
                    PT = New STOK_Y
                Case "DOVIZ_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("DOVIZ_Y")
                Case "AMBAR_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("AMBAR_Y")
                Case "FIRMA_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("FIRMA_Y")
                Case "HPLAN_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("HPLAN_Y")
                Case "ID_DEPAR_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("ID_DEPAR_Y")
                Case "idsinif_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("idsinif_Y")
                Case "KULLANICI_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("KULLANICI_Y")
                Case "ODETUR_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("ODETUR_Y")
                Case "OTV_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("OTV_Y")
                Case "PERSONEL_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("PERSONEL_Y")
                Case "STOKTUR_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("STOKTUR_Y")
                Case "STOKTUR1_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("STOKTUR1_Y")
                Case "STOKTUR2_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("STOKTUR2_Y")
                Case "YAYIN_EVI_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("YAYIN_EVI_Y")
                Case "YAZAR_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("YAZAR_Y")
                Case "AVUKAT_Y"
                    PT = New A_YARDIM
                    PT.YUKLE("AVUKAT_Y")
                Case Else
                    PT = New CARI_Y
            End Select
            ' Shift sets search order 2. Control sets order 1, and because that check runs second,
            ' Shift+Control+F3 ends with order 1.
            If e.Shift = True Then
                PT.Bul_Sira = 2
                PT.Bul_Deger = T_Kod.Text
            End If
            If e.Control = True Then
                PT.Bul_Sira = 1
                PT.Bul_Deger = T_Kod.Text
            End If
            PT.ShowDialog()
            ' Same copy-back as the button, but the id is written before the text.
            If PT.KOD <> "" Then
                T_Kod.Tag = PT.ID
                T_Kod.Text = PT.KOD
                T_Adi.Text = PT.ADI
            End If
            PT.Dispose()
            T_Kod.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resolves a typed code into its id and name when the box loses focus. The lookup kind is
    ''' mapped to a table name, mostly the KUL.tfrm prefix plus a suffix. tbl_doviz, tbl_firma and
    ''' tbl_user are used without the prefix.
    ''' </summary>
    Private Sub T_Kod_LostFocus(sender As Object, e As EventArgs) Handles T_Kod.LostFocus
        Dim SEC_SF As String = ""
        Dim TABLO As String = ""
        ' The code text is placed inside an N'...' literal below, so an apostrophe is swapped for
        ' an acute accent before it can end that literal.
        T_Kod.Text = T_Kod.Text.Replace("'", "´")
        SEC_SF = T_BASLIK.Tag
        Select Case SEC_SF
            Case "CARI_Y"
                TABLO = KUL.tfrm & "cari"
            Case "KASA_Y"
                TABLO = KUL.tfrm & "kasa"
            Case "BANKA_Y"
                TABLO = KUL.tfrm & "banka"
            Case "STOK_Y"
                TABLO = KUL.tfrm & "stok"
            Case "DOVIZ_Y"
                TABLO = "tbl_doviz"
            Case "STOKTUR_Y"
                TABLO = KUL.tfrm & "stoktur"
            Case "AMBAR_Y"
                TABLO = KUL.tfrm & "ambar"
            Case "FIRMA_Y"
                TABLO = "tbl_firma"
            Case "HPLAN_Y"
                TABLO = KUL.tfrm & "muhpln"
                ' Account-plan codes have their commas turned into dots before the lookup, so
                ' "120,01" is searched as "120.01".
                T_Kod.Text = T_Kod.Text.Replace(",", ".")
            Case "ID_DEPAR_Y"
                TABLO = KUL.tfrm & "iddep"
            Case "idsinif_Y"
                TABLO = KUL.tfrm & "idsinif"
            Case "KULLANICI_Y"
                TABLO = "tbl_user"
            Case "ODETUR_Y"
                TABLO = KUL.tfrm & "odetur"
            Case "OTV_Y"
                TABLO = KUL.tfrm & "otv"
            Case "PERSONEL_Y"
                TABLO = KUL.tfrm & "personel"
            Case "STOKTUR1_Y"
                TABLO = KUL.tfrm & "stoktur1"
            Case "STOKTUR2_Y"
                TABLO = KUL.tfrm & "stoktur2"
            Case "YAYIN_EVI_Y"
                TABLO = KUL.tfrm & "yayinevi"
            Case "YAZAR_Y"
                TABLO = KUL.tfrm & "yazar"
            Case "AVUKAT_Y"
                TABLO = KUL.tfrm & "avukat"
            Case Else
                TABLO = KUL.tfrm & "cari"
        End Select
        ' Current accounts get their own query because the record's branch id must be checked
        ' against the user's permissions. Other tables only need the id and the name.
        If TABLO = KUL.tfrm & "cari" Then
            Dim DC As New DataTable
            Dim DS_SIL As String = ""
            DS_SIL = ""
            DS_SIL = "SELECT a_id, a_adi, a_subeid"
            DS_SIL = DS_SIL & " FROM " & KUL.tfrm & "cari"
            DS_SIL = DS_SIL & " WHERE a_kod = N'" & T_Kod.Text & "'"
            DC = SQL_TABLO(DS_SIL, "C", False, False, False)
            If DC.Rows.Count > 0 Then
                ' If the user may not work on the record's branch, a warning is shown and all
                ' three values are cleared, so the refused code does not stay in the box.
                If KulSube_Kontrol(CInt(NULD(DC, 0, "a_subeid"))) = True Then
                    T_Kod.Tag = NULD(DC, 0, "a_id")
                    T_Adi.Text = NULA(DC, 0, "a_adi")
                Else
                    MKUTU("Kullanıcınızın Bu Cari Kayda İşlem Yapma Yetkisi Yoktur!", "T", "Uyarı")
                    T_Kod.Tag = ""
                    T_Adi.Text = ""
                    T_Kod.Text = ""
                End If
            Else
                ' A code with no matching current account clears the code, name and id, so no
                ' stale id is left.
                T_Kod.Tag = ""
                T_Adi.Text = ""
                T_Kod.Text = ""
            End If
        Else
            ' Two separate lookups by a_kod fill the id and the name. Unlike the current-account
            ' branch, the typed code is left as it is, whatever VT_BILGI returns.
            T_Kod.Tag = VT_BILGI(TABLO, "a_kod", "a_id", T_Kod.Text)
            T_Adi.Text = VT_BILGI(TABLO, "a_kod", "a_adi", T_Kod.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter is swallowed, so the box does not beep or insert a character, and focus moves to the
    ''' control the host form placed in T_ENT_GIT.
    ''' </summary>
    Private Sub T_Kod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T_Kod.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            ' T_ENT_GIT starts as a plain Object with no FOCUS member. The late-bound call then
            ' throws, and the empty Catch turns Enter into a no-op until a control is assigned.
            Try
                T_ENT_GIT.FOCUS()
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub T_Adi_Click(sender As Object, e As EventArgs) Handles T_Adi.Click
    End Sub
    ''' <summary>
    ''' Set by the host form to the control that should get focus after Enter in T_Kod. It is
    ''' late-bound, so any object with a FOCUS method works.
    ''' </summary>
    Public T_ENT_GIT As New Object
    Private Sub T_BASLIK_Click(sender As Object, e As EventArgs) Handles T_BASLIK.Click
    End Sub
End Class
