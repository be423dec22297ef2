Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' Line entry of the depot request (XGrid2): a stock code typed or picked from the stock list
''' fills the line, quantity and price give its amount, and each line is written to depistdet of
''' the document at once (a new document gets its header by EVRAK_EKLE on its first line).
''' </summary>
Partial Public Class DEPISTEK

    Private SATIR_SW As Boolean

    Private Sub XGrid2_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid2.XGrid_But_Click
        If XGrid2.GridView1.FocusedColumn Is Nothing OrElse XGrid2.GridView1.FocusedColumn.FieldName <> "a_kod" Then Exit Sub
        Dim SS As New STOK_Y
        SS.STU = ""
        SS.ShowDialog()
        If Trim(SS.KOD) <> "" Then XGrid2.GridView1.SetRowCellValue(XGrid2.GridView1.FocusedRowHandle, "a_kod", SS.KOD)
        SS.Dispose()
    End Sub

    Private Sub XGrid2_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid2.XGrid_CellValueChanged
        If SATIR_SW OrElse e.Column Is Nothing Then Exit Sub
        Dim R As Integer = e.RowHandle
        SATIR_SW = True
        Try
            Select Case e.Column.FieldName
                Case "a_kod"
                    Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi, a_birim FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Trim(XGrid2.X_NULA(R, "a_kod")))
                    If DT.Rows.Count = 0 Then
                        SORU("Uyarı", "Stok kaydı bulunamadı.", "T")
                        Exit Select
                    End If
                    XGrid2.GridView1.SetRowCellValue(R, "a_stok_id", NULN(DT, 0, "a_id"))
                    XGrid2.GridView1.SetRowCellValue(R, "a_adi", NULA(DT, 0, "a_adi"))
                    XGrid2.GridView1.SetRowCellValue(R, "a_birim", NULA(DT, 0, "a_birim"))
                    XGrid2.GridView1.SetRowCellValue(R, "sabirim", NULA(DT, 0, "a_birim"))
                    If XGrid2.X_NULD(R, "a_miktar") = 0 Then XGrid2.GridView1.SetRowCellValue(R, "a_miktar", 1)
                    Satir_Yaz(R)
                Case "a_miktar", "a_fiyat", "a_sack"
                    Satir_Yaz(R)
            End Select
        Finally
            SATIR_SW = False
        End Try
    End Sub

    ''' <summary>Writes grid line R to depistdet (a new line takes the next a_sira) and totals the document.</summary>
    Private Sub Satir_Yaz(ByVal R As Integer)
        If XGrid2.X_NULN(R, "a_stok_id") = 0 Then Exit Sub
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        T_TOPLAM_HESAPLA()
        Dim MIKTAR As Double = XGrid2.X_NULD(R, "a_miktar")
        Dim CARPAN As Double = If(XGrid2.X_NULD(R, "sbrmcarp") = 0, 1, XGrid2.X_NULD(R, "sbrmcarp"))
        Dim SIRA As Long = XGrid2.X_NULN(R, "a_sira")
        Dim PRM As New List(Of Object) From {"@ID", Val(K_ID.Text), "@STOK", XGrid2.X_NULN(R, "a_stok_id"), "@MIK", MIKTAR,
            "@FIY", XGrid2.X_NULD(R, "a_fiyat"), "@TUT", XGrid2.X_NULD(R, "a_tutar"), "@SBRM", XGrid2.X_NULA(R, "sabirim"),
            "@CRP", CARPAN, "@SMIK", MIKTAR / CARPAN, "@ACK", XGrid2.X_NULA(R, "a_sack"), "@KUL", Val(KUL.KOD),
            "@TAR", Date.Today, "@SAAT", Date.Now.ToShortTimeString}
        If SIRA = 0 Then
            SIRA = Val(NULA(SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_sira) AS EB FROM " & KUL.tper & "depistdet WHERE a_id = @ID", "@ID", Val(K_ID.Text)), 0, "EB")) + 1
            PRM.AddRange({"@SIRA", SIRA})
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "depistdet (a_id, a_sira, a_stok_id, a_miktar, a_fiyat, a_tutar, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_kapamik, a_sack, a_cuser, a_cdate, a_ctime)" &
                " VALUES (@ID, @SIRA, @STOK, @MIK, @FIY, @TUT, @SBRM, @CRP, @SMIK, @FIY, 0, @ACK, @KUL, @TAR, @SAAT)", PRM.ToArray())
            XGrid2.GridView1.SetRowCellValue(R, "a_sira", SIRA)
        Else
            PRM.AddRange({"@SIRA", SIRA})
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "depistdet SET a_stok_id = @STOK, a_miktar = @MIK, a_fiyat = @FIY, a_tutar = @TUT, a_sbrm = @SBRM," &
                " a_sbrmcrp = @CRP, a_sbrmmik = @SMIK, a_sbrmfiy = @FIY, a_sack = @ACK, a_muser = @KUL, a_mdate = @TAR, a_mtime = @SAAT WHERE a_id = @ID AND a_sira = @SIRA", PRM.ToArray())
        End If
        XGrid2.GridView1.SetRowCellValue(R, "sbrmmik", MIKTAR / CARPAN)
        XGrid2.GridView1.SetRowCellValue(R, "sbrmcarp", CARPAN)
        belge_toplam()
    End Sub

End Class
