Imports eyaz.eyazdll4

Partial Module genel
    ''' <summary>
    ''' Fills a branch box with the branches linked to the current user in sube_kul (value a_id,
    ''' text a_adi), as CbM_Sube_Doldur fills CB_IS_SUBE; "Hiçbiri" (0) is added unless parameter
    ''' 078 is 1.
    ''' </summary>
    Public Sub KulSube_Yukle(ByRef CB As ComboBox)
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT SB.a_id, SB.a_adi FROM " & KUL.tfrm & "sube_kul AS SBKUL INNER JOIN " & KUL.tfrm & "sube AS SB ON SBKUL.a_subeid = SB.a_id WHERE SBKUL.a_userid = @UID", "@UID", Val(KUL.KOD))
        If Val(PARAMETRE(-1, "078")) <> 1 Then DT.Rows.Add(0, "Hiçbiri")
        CB.DisplayMember = "a_adi"
        CB.ValueMember = "a_id"
        CB.DataSource = DT
    End Sub

    ''' <summary>
    ''' Account codes take "." between their levels: a "," typed in a plain text box (the keypad's
    ''' decimal key) is turned into "." as the key is released, keeping the caret in place.
    ''' </summary>
    Public Sub DOT_Key_Up(ByVal Kutu As Control)
        Dim T As TextBox = TryCast(Kutu, TextBox)
        If T Is Nothing OrElse T.Text.IndexOf(",") < 0 Then Exit Sub
        Dim Yer As Integer = T.SelectionStart
        T.Text = T.Text.Replace(",", ".")
        T.SelectionStart = Yer
    End Sub
End Module
