Imports eyaz.eyazdll4

''' <summary>
''' The message board between users (genel.F_mpan, table tbl_mpano). It looks for unread messages
''' to the signed-in user every Timer1 interval, from the moment it is made, and raises
''' X_Mesaj_Var when more have come than it last saw; Ana then blinks its message icon.
''' Showing the board marks the user's messages read.
''' </summary>
Public Class A_MPANO
    Public Event X_Mesaj_Var(ByVal sender As Object, ByVal e As EventArgs)
    Private Son_Sayi As Long = 0

    Public Sub New()
        InitializeComponent()
        Timer1.Enabled = True
    End Sub

    Private Sub A_MPANO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As DataTable = SQL_TABLO("SELECT a_id, a_adi FROM tbl_user ORDER BY a_adi", "T", False, False, False)
        ComboBox1.DisplayMember = "a_adi"
        ComboBox1.ValueMember = "a_id"
        ComboBox1.DataSource = DT
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub A_MPANO_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Mesajlari_Getir()
    End Sub

    ''' <summary>Lists the user's messages, newest first, and marks them read.</summary>
    Private Sub Mesajlari_Getir()
        Dim SQL As String
        Dim DT As DataTable
        SQL = "SELECT M.a_tarih, M.a_mesaj, U.a_adi AS gonderen"
        SQL &= " FROM tbl_mpano AS M LEFT OUTER JOIN tbl_user AS U ON M.a_gonderen = U.a_id"
        SQL &= " WHERE M.a_alici = @ALICI"
        SQL &= " ORDER BY M.a_tarih DESC"
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@ALICI", CLng(Val(KUL.KOD)))
            ListBox1.Items.Clear()
            For I As Integer = 0 To DT.Rows.Count - 1
                ListBox1.Items.Add(Format(CDate(DT.Rows(I)("a_tarih")), "dd.MM.yyyy HH:mm") & "  " & NULA(DT, I, "gonderen") & " : " & NULA(DT, I, "a_mesaj"))
            Next
            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE tbl_mpano SET a_okundu = 1 WHERE a_alici = @ALICI AND a_okundu = 0", "@ALICI", CLng(Val(KUL.KOD)))
            Son_Sayi = 0
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Sayi As Long
        If Val(KUL.KOD) = 0 Then Exit Sub
        Try
            Sayi = CLng(Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT COUNT(*) FROM tbl_mpano WHERE a_alici = @ALICI AND a_okundu = 0", "@ALICI", CLng(Val(KUL.KOD))))
        Catch ex As Exception
            Exit Sub
        End Try
        If Sayi > Son_Sayi Then RaiseEvent X_Mesaj_Var(Me, EventArgs.Empty)
        Son_Sayi = Sayi
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SQL As String
        If ComboBox1.SelectedValue Is Nothing Or Trim(TextBox1.Text) = "" Then Exit Sub
        SQL = "INSERT INTO tbl_mpano (a_tarih, a_gonderen, a_alici, a_mesaj, a_okundu)"
        SQL &= " VALUES (@TARIH, @GONDEREN, @ALICI, @MESAJ, 0)"
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@TARIH", Now, "@GONDEREN", CLng(Val(KUL.KOD)), "@ALICI", CLng(ComboBox1.SelectedValue), "@MESAJ", Trim(TextBox1.Text))
            TextBox1.Text = ""
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    ''' <summary>The board is shared through genel, so closing only hides it.</summary>
    Private Sub A_MPANO_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Visible = False
            e.Cancel = True
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Visible = False
    End Sub
End Class
