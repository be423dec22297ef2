''' <summary>
''' Lets the user view and maintain the titles stored under the CARI module in tbl_arasira, shown in
''' the grid DGV1. Loading the form defines the grid columns, then Bul fills the grid from the table
''' ordered by a_sira. The save button deletes the CARI rows and reinserts one row per grid row. The
''' standard-settings button either wipes those rows or keeps them, then adds fifteen fixed titles
''' numbered 1 to 15. Both buttons end by calling Bul, so the grid shows what the table now holds.
''' </summary>
Public Class A_CARI_BUL


   ''' <summary>
   ''' Replaces the grid's data source with a fresh query result, so any unsaved edits in the grid
   ''' are dropped on each call.
   ''' </summary>
   Public Sub Bul()
        Dim Sql As String = ""
        Dim DTa As New DataTable

        Sql = ""
        Sql = "SELECT a_modul, a_baslik, a_sira"
        Sql = Sql & " FROM tbl_arasira"
        Sql = Sql & " WHERE (a_modul = N'CARI')"
        Sql = Sql & " ORDER BY a_sira"

        DTa = eyaz.eyazdll4.SQL_TABLO(Sql, "veri", False, True, False)
        DGV1.DataSource = DTa


    End Sub

   
    Private Sub A_CARI_BUL_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim mf As New Font("Arial", 8, FontStyle.Bold)

        ' Columns are added before Bul sets the data source, and the field names given here match
        ' the three columns Bul selects.
        DGV1.X_Kolon_Ekle("T", 1, "Modül", "a_modul", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, mf)
        DGV1.X_Kolon_Ekle("T", 2, "Başlık", "a_baslik", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, mf)
        DGV1.X_Kolon_Ekle("T", 3, "Sıra", "a_sira", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, mf)
        DGV1.X_Tasarim_Yukle()

        Bul()

        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)

    End Sub


  
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub
 
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim Sql As String = ""
        Dim Sql2 As String = ""
        Dim DTg1 As New DataTable
        Dim L1 As Long = 0

        ' The source is the table Bul set, so rows edited or added in the grid are the ones saved.
        DTg1 = DGV1.DataSource
        'Mevcut Olanları Sil
        Sql2 = "Delete From tbl_arasira Where a_modul = N'CARI'"
        eyaz.eyazdll4.SQL_KOS(Sql2, False)
        ' Every saved row gets module CARI, whatever the grid's a_modul cell holds.
        Sql = "INSERT INTO tbl_arasira (a_modul, a_baslik, a_sira) VALUES ('CARI', "
        ' With an empty grid the loop does not run, so the delete leaves CARI with no rows.
        For L1 = 0 To DTg1.Rows.Count - 1
            Sql2 = ""
            ' Single quotes are doubled so a title such as x'y is stored as x'y rather than ending
            ' the SQL string early.
            Sql2 = Sql & "'" & Replace(eyaz.eyazdll4.NULA(DTg1, L1, "a_baslik"), "'", "''") & "', "
            Sql2 = Sql2 & " " & eyaz.eyazdll4.NULN(DTg1, L1, "a_sira") & " "
            Sql2 = Sql2 & " )"
            eyaz.eyazdll4.SQL_KOS(Sql2, False)
        Next
        eyaz.eyazdll4.SORU("Bilgi", "Kayıt Tamamlandı", "T")

        Bul()
        TabControl1.Focus()

    End Sub
   
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Sql As String = ""
        Dim Sql2 As String = ""
        ' Sql3 closes the one-row VALUES list and adds the NOT EXISTS check, so a title already
        ' present under the same module is skipped. After a wipe nothing matches, and all fifteen
        ' titles are inserted.
        Dim Sql3 As String = ") AS X (a_modul, a_baslik, a_sira) WHERE NOT EXISTS (SELECT a_baslik FROM tbl_arasira AS A WHERE A.a_modul = X.a_modul AND A.a_baslik = X.a_baslik)"
        ' With "Yenileri" checked nothing is deleted, and each standard title is added only when
        ' the CARI rows do not hold it yet.
        If RadioButton2.Checked = True Then
            'Mevcut Olanları Sil
            Sql = "Delete From tbl_arasira Where a_modul = N'CARI'"
            eyaz.eyazdll4.SQL_KOS(Sql, False)
        End If
        Sql2 = "INSERT INTO tbl_arasira (a_modul, a_baslik, a_sira) SELECT a_modul, a_baslik, a_sira FROM (VALUES ('CARI', "

        ' Here the statement ends in VALUES ('CARI', 'Kodu', 1)) AS X, so Kodu gets order 1 unless
        ' CARI already holds it.
        Sql = Sql2 & "'Kodu', 1)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'Adı', 2)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'Barkodu', 3)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)


        Sql = Sql2 & "'Cep Telefonu', 4)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'Alternatif Adı', 5)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'Şehir', 6)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'İlgili', 7)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)


        Sql = Sql2 & "'Ünvan(1)', 8)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'Ünvan(2)', 9)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'Vergi Nosu', 10)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'Vergi Dairesi', 11)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'Özel Grup (1)', 12)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'Özel Grup (2)', 13)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'Özel Grup (3)', 14)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        Sql = Sql2 & "'Özel Grup (4)', 15)" & Sql3
        eyaz.eyazdll4.SQL_KOS(Sql, False)

        eyaz.eyazdll4.SORU("Bilgi", "Standart Ayarlar Yüklendi", "T")

        ' Reloads the grid so it shows the titles that were added and the ones kept.
        Bul()
        TabControl1.Focus()


    End Sub
End Class
