' Saves a production tree through the U_AGAC form and checks it from three sides: its uagacmas and
' uagacdet rows, finding it in the form's list and reopening it, and deleting it from that list.
' Agac types a tree with one material line of quantity 2 and leaves the form open, so a test can
' go on to the list. Malzemeler reads a tree's material lines back by its code under a_tur 63. The
' last test opens the tree through a pick list instead of the search grid.
Imports eyaz.eyazdll4

''' <summary>
''' The production tree definitions (U_AGAC): a tree is saved with its materials, found again in the list and
''' opened with them, and deleted.
''' </summary>
Public Class Uretim_Agaci_Testleri
    ''' <summary>A tree of 2 of material HAM for a product of its own, typed into U_AGAC and saved; the form stays open.</summary>
    Private Shared Function Agac(ByVal AGAC_KOD As String, ByVal HAM As String) As GALBEREX.U_AGAC
        Dim U As New GALBEREX.U_AGAC
        U.Show()
        U.Button3.PerformClick()
        U.TextBox7.Text = AGAC_KOD
        U.TextBox19.Text = Belge_Yardim.Stok_Ac(18, 0)
        Olay_Yardim.Birak(U.TextBox19)
        ' A row is added before row 0 is written, unlike the offer grid, where row 0 is written
        ' directly.
        U.DGV3.GridView1.AddNewRow()
        Belge_Yardim.Hucre_Yaz(U.DGV3, 0, "a_skod", HAM)
        Belge_Yardim.Hucre_Yaz(U.DGV3, 0, "a_mik", 2.0)
        U.Button7.PerformClick()
        Return U
    End Function

    ''' <summary>
    ''' Lines join their header on both a_tur and a_id and join stock by id, so each material comes
    ''' back by its code. A tree with no lines, or a deleted tree, gives an empty table.
    ''' </summary>
    Private Shared Function Malzemeler(ByVal AGAC_KOD As String) As DataTable
        Return Oturum.Tablo("SELECT D.a_mik, S.a_kod FROM " & KUL.tper & "uagacdet D INNER JOIN " & KUL.tper & "uagacmas M ON D.a_tur = M.a_tur AND D.a_id = M.a_id" &
                            " INNER JOIN " & KUL.tfrm & "stok S ON D.a_stok_id = S.a_id WHERE M.a_tur = 63 AND M.a_kod = @K", "@K", AGAC_KOD)
    End Function

    <Fact>
    Public Sub Uretim_agaci_malzemesiyle_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim HAM As String = Belge_Yardim.Stok_Ac(18, 10), KOD As String = Oturum.Kod("A")
                            ' The form is closed right after saving, so the checks read only the
                            ' database.
                            Agac(KOD, HAM).Close()
                            Dim D As DataTable = Malzemeler(KOD)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(HAM, NULA(D, 0, "a_kod"))
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Listeden_bulunan_agac_malzemeleriyle_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim HAM As String = Belge_Yardim.Stok_Ac(18, 10), KOD As String = Oturum.Kod("A")
                            Dim U As GALBEREX.U_AGAC = Agac(KOD, HAM)
                            U.Button8.PerformClick()
                            U.TextBox4.Text = KOD
                            U.Button2.PerformClick()
                            ' The code filter must leave exactly one row, which is then focused
                            ' for Button4 to open.
                            Assert.Equal(1, U.DGV1.RowCount)
                            U.DGV1.GridView1.FocusedRowHandle = 0
                            U.Button4.PerformClick()
                            Assert.Equal(KOD, U.TextBox7.Text)
                            ' The reopened tree must show its single material line again.
                            Assert.Equal(1, U.DGV3.RowCount)
                            Assert.Equal(HAM, U.DGV3.X_NULA(0, "a_skod"))
                            U.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Listede_secilen_agac_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("A")
                            Dim U As GALBEREX.U_AGAC = Agac(KOD, Belge_Yardim.Stok_Ac(18, 10))
                            U.Button8.PerformClick()
                            U.TextBox4.Text = KOD
                            U.Button2.PerformClick()
                            U.DGV1.GridView1.FocusedRowHandle = 0
                            ' Button5 deletes the focused row. Both the header and its lines must
                            ' be gone afterwards.
                            U.Button5.PerformClick()
                            U.Close()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "uagacmas WHERE a_tur = 63 AND a_kod = @K", "@K", KOD).Rows.Count)
                            Assert.Equal(0, Malzemeler(KOD).Rows.Count)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Agac_listeden_secilerek_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("A")
                            Dim U As GALBEREX.U_AGAC = Agac(KOD, Belge_Yardim.Stok_Ac(18, 10))
                            U.Button11.PerformClick()
                            ' Listeden_Sec picks the code in the list that Button11 opened, and
                            ' Button10 then loads it into the form.
                            Belge_Yardim.Listeden_Sec(KOD)
                            U.Button10.PerformClick()
                            Assert.Equal(KOD, U.TextBox7.Text)
                            Assert.Equal(1, U.DGV3.RowCount)
                            U.Close()
                        End Sub)
    End Sub
End Class
