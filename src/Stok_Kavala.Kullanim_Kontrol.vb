Imports eyaz.eyazdll4

' Members of the length (kavala) set form that its other pieces call.
Partial Public Class Stok_Kavala

    ''' <summary>The form's controls are made by InitializeComponent (the designer piece), which nothing else calls.</summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' True when the length in box TM was changed from the value loaded with the set (Metin.Tag) and
    ''' a stock card of this set (KKON.Tag) still carries the loaded length: such a length may not change.
    ''' </summary>
    Private Function KULLANIM_KONTROL(ByVal TM As eyaz.Tmetin) As Boolean
        Dim ESKI As String = CStr(If(TM.Metin.Tag, ""))
        If ESKI = "" OrElse ESKI = Trim(TM.Metin.Text) Then Return False
        Dim SQL As String = "SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kavalaid = @ID AND a_kavala = @BED"
        Return Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@ID", CLng(Val(KKON.Tag)), "@BED", ESKI).Rows.Count <> 0
    End Function

    ''' <summary>A used length typed over is given back its loaded value as the box is left.</summary>
    Private Sub TM_KAV_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TM_KAV1.xEYAZ_LostFocus, TM_KAV2.xEYAZ_LostFocus, _
            TM_KAV3.xEYAZ_LostFocus, TM_KAV4.xEYAZ_LostFocus, TM_KAV5.xEYAZ_LostFocus, TM_KAV6.xEYAZ_LostFocus, TM_KAV7.xEYAZ_LostFocus, _
            TM_KAV8.xEYAZ_LostFocus, TM_KAV9.xEYAZ_LostFocus, TM_KAV10.xEYAZ_LostFocus, TM_KAV11.xEYAZ_LostFocus, TM_KAV12.xEYAZ_LostFocus, _
            TM_KAV13.xEYAZ_LostFocus, TM_KAV14.xEYAZ_LostFocus, TM_KAV15.xEYAZ_LostFocus, TM_KAV16.xEYAZ_LostFocus, TM_KAV17.xEYAZ_LostFocus, _
            TM_KAV18.xEYAZ_LostFocus, TM_KAV19.xEYAZ_LostFocus, TM_KAV20.xEYAZ_LostFocus
        Dim TM As eyaz.Tmetin = CType(sender, eyaz.Tmetin)
        If KKON.Text = X_ESKI_KAYIT AndAlso KULLANIM_KONTROL(TM) Then
            MKUTU("Kullanılmış Kavala Değiştirilemez.", "T", "Uyarı")
            TM.Metin.Text = CStr(TM.Metin.Tag)
        End If
    End Sub

    ''' <summary>Kayıt Bilgisi: who made and last changed the length set open (its id in KKON.Tag), and when.</summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        INFO_GORSER(KUL.tfrm & "stokkavala", "K", 0, Val(KKON.Tag & ""))
    End Sub

End Class
