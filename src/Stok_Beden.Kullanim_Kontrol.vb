Imports eyaz.eyazdll4

' Members of the size-set form that its other pieces call.
Partial Public Class Stok_Beden

    ''' <summary>The form's controls are made by InitializeComponent (the designer piece), which nothing else calls.</summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' True when the size in box TM was changed from the value loaded with the set (Metin.Tag) and
    ''' a stock card of this set (KKON.Tag) still carries the loaded size: such a size may not change.
    ''' </summary>
    Private Function KULLANIM_KONTROL(ByVal TM As eyaz.Tmetin) As Boolean
        Dim ESKI As String = CStr(If(TM.Metin.Tag, ""))
        If ESKI = "" OrElse ESKI = Trim(TM.Metin.Text) Then Return False
        Dim SQL As String = "SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_bedenid = @ID AND a_beden = @BED"
        Return Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@ID", CLng(Val(KKON.Tag)), "@BED", ESKI).Rows.Count <> 0
    End Function

    ''' <summary>A used size typed over is given back its loaded value as the box is left.</summary>
    Private Sub TM_BED_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TM_BED1.xEYAZ_LostFocus, TM_BED2.xEYAZ_LostFocus, _
            TM_BED3.xEYAZ_LostFocus, TM_BED4.xEYAZ_LostFocus, TM_BED5.xEYAZ_LostFocus, TM_BED6.xEYAZ_LostFocus, TM_BED7.xEYAZ_LostFocus, _
            TM_BED8.xEYAZ_LostFocus, TM_BED9.xEYAZ_LostFocus, TM_BED10.xEYAZ_LostFocus, TM_BED11.xEYAZ_LostFocus, TM_BED12.xEYAZ_LostFocus, _
            TM_BED13.xEYAZ_LostFocus, TM_BED14.xEYAZ_LostFocus, TM_BED15.xEYAZ_LostFocus, TM_BED16.xEYAZ_LostFocus, TM_BED17.xEYAZ_LostFocus, _
            TM_BED18.xEYAZ_LostFocus, TM_BED19.xEYAZ_LostFocus, TM_BED20.xEYAZ_LostFocus
        Dim TM As eyaz.Tmetin = CType(sender, eyaz.Tmetin)
        If KKON.Text = X_ESKI_KAYIT AndAlso KULLANIM_KONTROL(TM) Then
            MKUTU("Kullanılmış Beden Değiştirilemez.", "T", "Uyarı")
            TM.Metin.Text = CStr(TM.Metin.Tag)
        End If
    End Sub

    ''' <summary>Kayıt Bilgisi: who made and last changed the size set open (its id in KKON.Tag), and when.</summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        INFO_GORSER(KUL.tfrm & "stokbeden", "K", 0, Val(KKON.Tag & ""))
    End Sub

End Class
