Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' The remaining group updates of the price / card update screen (Grup Bilgi Güncelleme tab): each
''' writes its box's value to the stock cards ticked in the list (a_sec), as the other Güncelle
''' buttons of the tab do, and tells how many were changed.
''' </summary>
Partial Public Class FIYAT_DUZELT

    ''' <summary>The pieces lost the designer's constructor: the controls are made here, before Load reads them.</summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>Writes "SET ..." (with its parameters) to every ticked stock card; asks first, returns how many were written.</summary>
    Private Function Secili_Stok_Guncelle(ByVal SetKismi As String, ByVal ParamArray Prm() As Object) As Long
        Dim Adet As Long = 0
        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then Return -1
        FARE(Me, 1)
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(i, "a_sec") = True Then
                Dim P As New List(Of Object)(Prm)
                P.AddRange({"@ID", NULN(XGrid1, i, "a_id"), "@MUSER", Val(KUL.KOD), "@MDATE", Now.Date})
                Adet += SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET " & SetKismi & ", a_muser = @MUSER, a_mdate = @MDATE WHERE a_id = @ID", P.ToArray())
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Grup güncellemesi tamamlandı ", L_LISAN) & Adet & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        Return Adet
    End Function

    ''' <summary>Stok Grup 1 to 4 from the group picker beside it.</summary>
    Private Sub SimpleButton28_Click(sender As Object, e As EventArgs) Handles SimpleButton28.Click
        Secili_Stok_Guncelle("a_grup1 = @G1, a_grup2 = @G2, a_grup3 = @G3, a_grup4 = @G4",
                             "@G1", Trim(SGruplar2.G1.Text), "@G2", Trim(SGruplar2.G2.Text), "@G3", Trim(SGruplar2.G3.Text), "@G4", Trim(SGruplar2.G4.Text))
    End Sub

    Private Sub SimpleButton22_Click(sender As Object, e As EventArgs) Handles SimpleButton22.Click
        Secili_Stok_Guncelle("a_grup7 = @DEGER", "@DEGER", ComboBox14.Text)
    End Sub

    Private Sub SimpleButton23_Click(sender As Object, e As EventArgs) Handles SimpleButton23.Click
        Secili_Stok_Guncelle("a_uretim = @DEGER", "@DEGER", Val(CB_Uretim.SelectedValue & ""))
    End Sub

    Private Sub SimpleButton29_Click(sender As Object, e As EventArgs) Handles SimpleButton29.Click
        Secili_Stok_Guncelle("a_baskiyili = @DEGER", "@DEGER", CDate(TbTarih4.TextBox1.Text))
    End Sub

    ''' <summary>Web Aktif Pasif: published on the web (a_webyay 1) or not (0).</summary>
    Private Sub SimpleButton6_Click_1(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        Secili_Stok_Guncelle("a_webyay = @DEGER", "@DEGER", If(ComboBox28.Text = XL_Aktif, 1, 0))
    End Sub

    ''' <summary>Öz Nitelik Ekle / Sil: the ticked attributes are given to (or taken from) the ticked stock cards.</summary>
    Private Sub Oznitelik_Isle(ByVal Ekle As Boolean)
        Dim Nitelikler As String = CBM_OzNitelik2.X_Secilenler("ID")
        If Nitelikler = "" Then Exit Sub
        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then Exit Sub
        Dim Adet As Long = 0
        FARE(Me, 1)
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(i, "a_sec") = True Then
                For Each NIT As String In Nitelikler.Split(","c)
                    SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "stok_oznitelikveri WHERE a_nit_id = @NIT AND a_stok_id = @STOK", "@NIT", Val(NIT), "@STOK", NULN(XGrid1, i, "a_id"))
                    If Ekle Then SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stok_oznitelikveri (a_nit_id, a_stok_id) VALUES (@NIT, @STOK)", "@NIT", Val(NIT), "@STOK", NULN(XGrid1, i, "a_id"))
                Next
                Adet += 1
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Grup güncellemesi tamamlandı ", L_LISAN) & Adet & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
    End Sub

    Private Sub SimpleButton27_Click(sender As Object, e As EventArgs) Handles SimpleButton27.Click
        Oznitelik_Isle(True)
    End Sub

    Private Sub SimpleButton30_Click(sender As Object, e As EventArgs) Handles SimpleButton30.Click
        Oznitelik_Isle(False)
    End Sub

    ''' <summary>Yazar Kasa Fiyat Değişimi (E / H, ComboBox17) to the ticked stock cards.</summary>
    Private Sub SimpleButton26_Click(sender As Object, e As EventArgs) Handles SimpleButton26.Click
        Secili_Stok_Guncelle("a_ykfiydeg = @DEGER", "@DEGER", ComboBox17.Text)
    End Sub

    ''' <summary>A click on a cell opens its editor, so one click ticks the selection (a_sec).</summary>
    Private Sub XGrid1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        XGrid1.GridView1.ShowEditor()
    End Sub

End Class
