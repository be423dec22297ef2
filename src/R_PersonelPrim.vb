' Builds a report that splits the net sales of each stock group pair among the selected employees
' by each employee's stored percentage. Loading the form fills the branch, employee, warehouse and
' sales-document pickers and sets both dates. Button1 clears the grid and runs one aggregate query
' filtered by those pickers and the date range. For every result row and every selected employee,
' it then looks up a percentage and writes the share into that employee's column. Finally it
' rebuilds the grid columns and binds the table.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports eyaz.eyazdll4

Public Class R_PersonelPrim

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub

    Private Sub R_PersonelPrim_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim TRH As String
        Dim DTTUN_COZUM As New DataTable
        Dim DT_DEPO_COZUM As New DataTable
        Dim DT_BELGE_COZUM As New DataTable
        ' The branch picker is filled for the current user's code, so the branches offered depend
        ' on KUL.KOD.
        genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
        ' Both dates default to TTAR.TARIH, so the range covers a single day until the user
        ' changes it.
        TbTarih1.TextBox1.Text = TTAR.TARIH
        TbTarih2.TextBox1.Text = TTAR.TARIH
        'PERSONEL DOLDURUYORUM 
        TRH = "" : TRH = "SELECT a_id , a_adi " &
                    " FROM " & KUL.tfrm & "personel" &
                    " WHERE a_statu = N'" & XL_Aktif & "'"
        TRH &= " ORDER BY a_adi"
        ' Only employees whose a_statu equals XL_Aktif are offered.
        DTTUN_COZUM = SQL_TABLO(TRH, "T", False, False, False)
        CbMs_Personel.Ekle_Data(DTTUN_COZUM, "a_id", "a_adi", True)
        'DEPO DOLDURUYORUM
        TRH = "" : TRH = "SELECT a_id, a_adi" &
          " FROM " & KUL.tfrm & "ambar"
        TRH &= " ORDER BY a_adi"
        DT_DEPO_COZUM = SQL_TABLO(TRH, "T", False, False, False)
        CbM_Depo.Ekle_Data(DT_DEPO_COZUM, "a_id", "a_adi", True)
        'SATIS BELGE DOLDURUYORUM
        TRH = "Select a_gc, a_id, a_kod, a_adi" &
                                " From " & KUL.tper & "maxid" &
                                " Where  a_tur IN( 'SCFAT','SGFAT') AND a_deger=-1"
        TRH &= " Order By a_adi"
        ' Only documents of type SCFAT or SGFAT with a_deger -1 are offered.
        DT_BELGE_COZUM = SQL_TABLO(TRH, "T", False, False, False)
        CbM_Belge.Ekle_Data(DT_BELGE_COZUM, "a_id", "a_adi", True)
    End Sub

    ''' <summary>
    ''' Joins the a_id values of SCFAT documents with a_deger -1 into a comma list. For ids 5 and 7
    ''' the loop yields " 5 , 7". An empty table yields "".
    ''' </summary>
    Private Function SatisFatGetir() As String
        Dim TRH As String = ""
        Dim DTI As New DataTable
        Dim SAY As Integer = 0
        Dim SDZ As String = ""
        TRH = ""
        TRH = "SELECT     a_id, a_adi" &
                                 " FROM " & KUL.tper & "maxid" &
                                " WHERE     (a_tur = 'SCFAT') AND (a_deger = -1)"
        DTI = SQL_TABLO(TRH, "F", False, False, False)

        For SAY = 0 To DTI.Rows.Count - 1
            SDZ &= " " & NULN(DTI, SAY, "a_id")
            If SAY <> DTI.Rows.Count - 1 Then
                SDZ &= " ,"
            End If
        Next

        SatisFatGetir = SDZ
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim TRH As String
        Dim DTT As New DataTable
        Dim DTX As New DataTable

        Dim SAY As Integer = 0
        Dim KOL As Integer = 0
        Dim JDX As Integer = 0
        Dim STK As String
        Dim PER_ID As String
        Dim BLG_ID As String
        Dim SBE_ID As String
        Dim DPO_ID As String
        Dim HSP As Double = 0

        Try
            ' The loop bound is read once, and each pass removes the current last column, so every
            ' existing column is dropped. Any error is swallowed.
            For SAY = 0 To XGrid1.GridView1.Columns.Count - 1
                XGrid1.GridView1.Columns.Remove(XGrid1.GridView1.Columns(XGrid1.GridView1.Columns.Count - 1))
            Next
        Catch ex As Exception
        End Try
        BLG_ID = CbM_Belge.X_Secilenler("ID")
        If BLG_ID <> "" Then
            ' Ids 12 and 13 are added to any user selection. With nothing selected, the filter at
            ' 142 falls back to all SCFAT documents.
            BLG_ID = BLG_ID & ",12,13"
        End If

        '1)PERSONEL ID LERININ SECILENLERINI ALIYORUM
        PER_ID = CbMs_Personel.X_Secilenler("ID")
        If PER_ID <> "" Then
            PER_ID = PER_ID
        Else
            PER_ID = ""
        End If

        '2)DEPO ID LERININ SECILENLERINI ALIYORUM
        DPO_ID = ""
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            DPO_ID = CbM_Depo.X_Secilenler("ID")
        Else
            DPO_ID = ""
        End If

        '3)SUBE ID LERININ SECILENLERINI ALIYORUM
        SBE_ID = ""
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SBE_ID = CbM_Sube.X_Secilenler("ID")
        Else
            SBE_ID = ""
        End If

        'PERSONEL ISIMLERINI VE ID LERINI COMMA AYRAÇ YAPIYORUM
        Dim TUN_ADLARI As String = ""
        TUN_ADLARI = CbMs_Personel.X_Secilenler("AD")
        ' Names and ids are paired by position, so both lists must come back in the same order.
        ' With no employee selected, PER_ID splits into one empty element, and Val turns it into a
        ' Per_0 column.
        Dim TUN_SIRALAMA_ADS() As String = TUN_ADLARI.Split(",")
        Dim TUN_SIRALAMA_IDS() As String = PER_ID.Split(",")

        'GENEL STOK GRUP ICIN SQL
        TRH = ""
        ' Toplam sums amounts of documents with a_deger -1 and Iade sums those with 1; each CASE
        ' adds zero for the other sign. Matrah and the Per_ columns start as 0.00 placeholders, to
        ' be filled row by row below.
        TRH = "SELECT  Stok.a_grup1, Stok.a_grup2, SUM(CASE WHEN Maxid.a_deger = - 1 THEN Stkhdet.a_tutar WHEN Maxid.a_deger = 1 THEN Stkhdet.a_tutar * 0 END) AS Toplam" &
            " , SUM(CASE WHEN Maxid.a_deger = 1 THEN Stkhdet.a_tutar WHEN Maxid.a_deger = - 1 THEN Stkhdet.a_tutar * 0 END) AS Iade, 0.00 As Matrah"
        For SAY = 0 To TUN_SIRALAMA_IDS.Length - 1
            TRH &= " , 0.00 As Per_" & Val(TUN_SIRALAMA_IDS(SAY)) & " "
        Next
        TRH &= " FROM  " & KUL.tper & "stkhdet AS Stkhdet INNER JOIN" &
            " " & KUL.tfrm & "stok AS Stok ON Stkhdet.a_stok_id = Stok.a_id INNER JOIN" &
            " " & KUL.tper & "maxid AS Maxid ON Stkhdet.a_tur = Maxid.a_id "
        TRH &= " WHERE " &
             " (Stkhdet.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text).Replace("'", "''") & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text).Replace("'", "''") & "') "

        If DPO_ID <> "" Then
            TRH &= " AND (Stkhdet.a_ambar_id IN (" & DPO_ID & ")) "
        End If
        If SBE_ID <> "" Then
            ' Lines with no branch are kept even when branches are chosen.
            TRH &= " AND (Stkhdet.a_sube_id IN (" & SBE_ID & ") OR Stkhdet.a_sube_id IS NULL) "
        End If
        If BLG_ID <> "" Then
            TRH &= " AND (Maxid.a_id IN(" & BLG_ID & "))"
        Else
            TRH &= " AND (Maxid.a_tur = 'SCFAT')"
        End If
        TRH &= " GROUP BY Stok.a_grup1, Stok.a_grup2"
        TRH &= " ORDER BY Stok.a_grup1, Stok.a_grup2"

        DTT = SQL_TABLO(TRH, "VERI", True, True, True)

        ' With no rows the grid stays empty, because its columns were already removed.
        If DTT.Rows.Count = 0 Then Exit Sub

        For SAY = 0 To DTT.Rows.Count - 1
            ' Net base is sales minus returns, e.g. 1000 - 200 = 800.
            DTT.Rows(SAY).Item("Matrah") = NULD(DTT, SAY, "Toplam") - NULD(DTT, SAY, "Iade")
            For JDX = 0 To TUN_SIRALAMA_IDS.Length - 1
                TRH = ""
                ' A separate query runs for every row and employee pair. It matches the group and
                ' subgroup by their name text, taken from a_grup1 and a_grup2.
                TRH = "SELECT YUZ.a_id, YUZ.a_personel_id, YUZ.a_grup_id, TUR.a_adi, YUZ.a_grup1_id, TUR1.a_adi AS a_adi1, YUZ.a_yuzde" &
                    " FROM " &
                    " " & KUL.tfrm & "personel_stokgrup AS YUZ LEFT OUTER JOIN" &
                    " " & KUL.tfrm & "stoktur1 AS TUR1 ON YUZ.a_grup_id = TUR1.a_gid AND YUZ.a_grup1_id = TUR1.a_id LEFT OUTER JOIN" &
                    " " & KUL.tfrm & "stoktur AS TUR ON YUZ.a_grup_id = TUR.a_id"
                TRH &= " WHERE(YUZ.a_personel_id = " & Val(TUN_SIRALAMA_IDS(JDX)) & ") AND" &
                        " (TUR.a_adi ='" & NULA(DTT, SAY, "a_grup1").Replace("'", "''") & "') AND" &
                        " (TUR1.a_adi='" & NULA(DTT, SAY, "a_grup2").Replace("'", "''") & "')"
                DTX = SQL_TABLO(TRH, "T", False, False, False)
                ' The percentage comes from the first matching row. For example, 5 and a Matrah of
                ' 800 give 5 * (800 / 100) = 40.
                HSP = NULD(DTX, 0, "a_yuzde") * (NULD(DTT, SAY, "Matrah") / 100)
                ' The column name is rebuilt with Val, so it matches the Per_ alias created in the
                ' query.
                DTT.Rows(SAY).Item("Per_" & Val(TUN_SIRALAMA_IDS(JDX))) = HSP
            Next
        Next
        Dim FNT As Font = New Font("Arial", 8, FontStyle.Bold)
        ' Fixed columns use indexes 0 to 4, so employee columns start at 5 and follow the picker
        ' order.
        XGrid1.X_Kolon_Ekle("T", 0, "Stok Ana Grup", "a_grup1", 150, 15, "0", "", 0, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FNT)
        XGrid1.X_Kolon_Ekle("T", 1, "Stok Alt Grup", "a_grup2", 150, 15, "0", "", 0, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FNT)
        XGrid1.X_Kolon_Ekle("T", 2, "Satış Tutarı", "Toplam", 90, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FNT)
        XGrid1.X_Kolon_Ekle("T", 3, "İade Tutarı", "Iade", 90, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FNT)
        XGrid1.X_Kolon_Ekle("T", 4, "Matrah Tutar", "Matrah", 90, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FNT)
        For SAY = 0 To TUN_SIRALAMA_IDS.Length - 1
            XGrid1.X_Kolon_Ekle("T", SAY + 5, TUN_SIRALAMA_ADS(SAY), "Per_" & Val(TUN_SIRALAMA_IDS(SAY)), 120, 50, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FNT)
        Next
        ' Binding comes last, so the data lands in the columns just added.
        XGrid1.DataSource = DTT
    End Sub
End Class
