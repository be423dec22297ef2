Imports eyaz.eyazdll4

Partial Public Class Ana
    ''' <summary>Every item of the main menu, at any depth.</summary>
    Friend Function Menu_Ogeleri(ByVal Ogeler As ToolStripItemCollection) As List(Of ToolStripMenuItem)
        Dim Liste As New List(Of ToolStripMenuItem)
        For Each O As ToolStripItem In Ogeler
            Dim M As ToolStripMenuItem = TryCast(O, ToolStripMenuItem)
            ' a maximized child's caption-less window items (Mono puts them into the menu bar) are no job
            If M IsNot Nothing AndAlso M.Text IsNot Nothing Then
                Liste.Add(M)
                Liste.AddRange(Menu_Ogeleri(M.DropDownItems))
            End If
        Next
        Return Liste
    End Function

    ''' <summary>Closes every menu item that opens a job (the items without sub-items).</summary>
    Public Sub X_yetki_sifirla()
        For Each M As ToolStripMenuItem In Menu_Ogeleri(Ana_Menu.Items)
            If M.DropDownItems.Count = 0 Then M.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' Reads the user's rights (tbl_yetki) into DT_MENU_YETKI and opens each job item that both
    ''' the user's rights and the licence (YETxxx) allow.
    ''' </summary>
    Public Sub X_yetki_getir(ByVal kullanici As Long)
        DT_MENU_YETKI = Kullanici_Yetkileri(kullanici)
        For Each M As ToolStripMenuItem In Menu_Ogeleri(Ana_Menu.Items)
            If M.DropDownItems.Count = 0 Then M.Enabled = YETKILI_MI(DT_MENU_YETKI, kullanici, M.Name)
        Next
    End Sub

    ''' <summary>A_MPANO found new messages: the message icon blinks until the board is opened.</summary>
    Private Sub Y_Mesaj_Var(ByVal sender As Object, ByVal e As EventArgs)
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Parameter 065: tells the user how many card sales and their commissions (65, 66) are
    ''' still blocked at a bank although their collection date has come.
    ''' </summary>
    Sub banka_bloke_kontrol()
        Dim SQL As String = "SELECT COUNT(a_id) FROM " & KUL.tper & "nakitgc WHERE a_tur IN (65, 66) AND a_bloke = 1 AND a_ttarih <= @BUGUN"
        Dim Sayi As Long = 0
        Try
            Sayi = CLng(Global.SqlServer.Veritabani.Deger(B_SQL, SQL, "@BUGUN", Date.Today))
        Catch ex As Exception
            Exit Sub
        End Try
        If Sayi > 0 Then
            SORU("Uyarı", Sozlukde_Bul("Tahsil tarihi gelmiş bloke banka kaydı var : ", L_LISAN) & Sayi, "T")
        End If
    End Sub
End Class
