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
End Module
