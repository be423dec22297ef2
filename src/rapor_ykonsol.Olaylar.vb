Imports eyaz.eyazdll4

Partial Public Class rapor_ykonsol

    ''' <summary>
    ''' Sets up the console: the columns of the lists (Grid1_Olustur to Grid7_Olustur), the detail
    ''' grids of the purchase and sales summaries (DG8_YAVRU, DG10_YAVRU) with their double click,
    ''' and today as the date range when none is given.
    ''' </summary>
    Private Sub rapor_ykonsol_Load(sender As Object, e As EventArgs) Handles Me.Load
        Grid1_Olustur()
        Grid2_Olustur()
        Grid3_Olustur()
        Grid4_Olustur()
        Grid5_Olustur()
        Grid6_Olustur()
        Grid7_Olustur()
        DG8_YAVRU = New eyaz.XGrid
        DG10_YAVRU = New eyaz.XGrid
        AddHandler DG8_YAVRU.GridView1.DoubleClick, AddressOf _YAVRUDoubleClickk
        AddHandler DG10_YAVRU.GridView1.DoubleClick, AddressOf _YAVRUDoubleClickk
        If Not IsDate(Ttextbox1.TextBox1.Text) Then Ttextbox1.TextBox1.Text = TTAR.TARIH()
        If Not IsDate(Ttextbox2.TextBox1.Text) Then Ttextbox2.TextBox1.Text = TTAR.TARIH()
    End Sub

    ''' <summary>Detaches and frees the detail grids that Load created.</summary>
    Private Sub rapor_ykonsol_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If DG8_YAVRU IsNot Nothing Then
            RemoveHandler DG8_YAVRU.GridView1.DoubleClick, AddressOf _YAVRUDoubleClickk
            DG8_YAVRU.Dispose()
            DG8_YAVRU = Nothing
        End If
        If DG10_YAVRU IsNot Nothing Then
            RemoveHandler DG10_YAVRU.GridView1.DoubleClick, AddressOf _YAVRUDoubleClickk
            DG10_YAVRU.Dispose()
            DG10_YAVRU = Nothing
        End If
    End Sub

    ''' <summary>Today: the first of the range buttons (Button4 a week, Button5 a month ... Button7 a year).</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Ttextbox1.TextBox1.Text = TTAR.TARIH()
        Ttextbox2.TextBox1.Text = TTAR.TARIH()
        Button2.PerformClick()
    End Sub
End Class
