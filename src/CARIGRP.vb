Imports eyaz.eyazdll4

''' <summary>
''' Cari Hesap Grupları (1) to (4): an AD_TANIM list kept in cari_grp1 to cari_grp4, the names
''' that the account cards take as their private groups (a_ogrup1 to a_ogrup4). The caller sets
''' the group's number in Tag and the caption in Text before showing it.
''' </summary>
Public Class CARIGRP
    Inherits AD_TANIM

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Dim Grup As Integer = CInt(Val(If(Me.Tag, "1").ToString))
        If Grup < 1 Or Grup > 4 Then Grup = 1
        TABLO = KUL.tfrm & "cari_grp" & Grup
        BASLIK = Trim(Me.Text)
        If BASLIK = "" Then BASLIK = "Cari Hesap Grupları (" & Grup & ")"
        MyBase.OnLoad(e)
    End Sub
End Class
