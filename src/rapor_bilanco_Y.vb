' A lookup form that searches one table for records of a given account type and returns the chosen
' row's code, name and id through public fields. On load it sets the table name, fills the filter
' combos and grid columns, then applies the language set. Searching ANDs an optional
' field/operator/text condition with fixed filters on a_hestur, TUR and MasID, so the caller
' should set TUR and MasID first. Select or cancel only hide the form, leaving KOD, ADI and ID for
' the caller to read.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing
Imports DevExpress.XtraEditors
Imports eyaz.eyazdll4

Public Class rapor_bilanco_Y
    '********************************************************************************************************************************
    Public TABLO As String = ""
    ''' <summary>
    ''' KOD, ADI and ID are outputs: XSEC_Click fills them from the selected row, and XCIK_Click
    ''' empties them.
    ''' </summary>
    Public KOD As String
    Public ADI As String
    Public ID As String
    ''' <summary>
    ''' MasID and TUR go unquoted into the Where clause, so a value left at 0 yields "a_mid = 0" or
    ''' "a_tur = 0".
    ''' </summary>
    Public MasID As Long
    Public TUR As Long
    Public Sub New()

        ' Windows Form Designer bu çağrıyı içli dışlı gerektirir.
        InitializeComponent()

    End Sub

    Public Sub form_ilkle()
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("")
        ' Items are dictionary translations, and XBUL_Click matches the selection against the same
        ' Sozlukde_Bul calls, so both places must use identical keys.
        ComboBox1.Items.Add(Sozlukde_Bul("Kodu", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Adı", L_LISAN))

        ComboBox4.Items.Add("")
        ComboBox4.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Benzer", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Eşit Değil", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Büyük", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Küçük", L_LISAN))

        ComboBox2.Items.Clear()
        ' Left untranslated because XBUL_Click compares ComboBox2.Text with these literal words to
        ' pick the a_hestur value.
        ComboBox2.Items.Add("Grup")
        ComboBox2.Items.Add("Hesap")

        ComboBox1.Text = Sozlukde_Bul("Adı", L_LISAN)
        ComboBox4.Text = Sozlukde_Bul("Benzer", L_LISAN)
        ComboBox2.Text = "Grup"

        Dim _fnt1 As New Font("Arial", 8.0!, FontStyle.Bold)
        ' Columns are bound to a_id, a_kod and a_adi, the names XSEC_Click reads back from the
        ' selected row.
        XGrid1.X_Kolon_Ekle("T", 1, "Id", "a_id", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, _fnt1)
        XGrid1.X_Kolon_Ekle("T", 2, "Kodu", "a_kod", 100, 20, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, _fnt1)
        XGrid1.X_Kolon_Ekle("T", 3, "Adı", "a_adi", 200, 20, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, _fnt1)

        XGrid1.X_Tasarim_Yukle()
    End Sub


    ''' <summary>
    ''' The optional condition is added only when field, operator and non-blank text are all given;
    ''' it ends in " AND " so the fixed a_hestur filter can follow. Example: Adı, Benzer, "KASA",
    ''' Grup, TUR 1, MasID 5 gives " Where a_adi Like N'KASA%' AND  a_hestur = N'Grup' and a_tur = 1
    ''' and a_mid = 5".
    ''' </summary>
    Private Sub XBUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XBUL.Click
        Dim sec As String = ""
        Dim ek1 As String = ""
        Dim tip As String = ""
        Dim okno As String = ""
        Dim yildiz As String = ""
        Dim dt As New DataTable

        If ComboBox1.GetItemText(If(ComboBox1.SelectedItem, "")).ToString <> "" Then                                      ' Alan
            If ComboBox4.GetItemText(If(ComboBox4.SelectedItem, "")).ToString <> "" Then                                  ' Tip
                If Trim(TextBox1.Text) <> "" Then

                    Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                        Case Sozlukde_Bul("Kodu", L_LISAN) : tip = "a_kod"
                        Case Sozlukde_Bul("Adı", L_LISAN) : tip = "a_adi"
                    End Select

                    Select Case ComboBox4.GetItemText(ComboBox4.SelectedItem).ToString
                        Case Sozlukde_Bul("Eşit", L_LISAN) : okno = "=" : yildiz = ""
                        Case Sozlukde_Bul("Benzer", L_LISAN) : okno = "Like" : yildiz = "%"
                        Case Sozlukde_Bul("Eşit Değil", L_LISAN) : okno = "<>" : yildiz = ""
                        Case Sozlukde_Bul("Büyük", L_LISAN) : okno = ">" : yildiz = ""
                        Case Sozlukde_Bul("Küçük", L_LISAN) : okno = "<" : yildiz = ""
                    End Select

                    ' Single quotes are doubled to keep the literal closed; for Like the % is
                    ' appended only at the end, so Benzer is a prefix match.
                    ek1 = " Where " & tip & " " & okno & " N'" & TextBox1.Text.Replace("'", "''") & yildiz & "' AND "
                End If
            End If
        End If
        ' With no user condition, only the Where keyword is kept so the a_hestur filter starts the
        ' clause.
        If ek1 = "" Then ek1 = " Where"

        If ComboBox2.Text = "Grup" Then
            ek1 = ek1 & " a_hestur = N'Grup'"
        ElseIf ComboBox2.Text = "Hesap" Then
            ek1 = ek1 & " a_hestur = N'Hesap'"
        End If
        ek1 = ek1 & " and a_tur  = " & TUR & ""
        ek1 = ek1 & " and a_mid = " & MasID


        sec = ""
        sec = "Select a_kod, a_adi, a_id, a_tur"
        sec = sec & " From " & TABLO
        sec = sec & ek1
        sec = sec & " ORDER BY a_kod "

        FARE(Me, 1)
        dt = SQL_TABLO(sec, TABLO, False, False, False)

        XGrid1.DataSource = dt

        FARE(Me, 0)
        ' An empty result puts the cursor back in the search box for another try.
        If dt.Rows.Count = 0 Then TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Hides rather than closes, so the caller still sees the emptied fields.
    ''' </summary>
    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        KOD = ""
        ADI = ""
        ID = ""
        Visible = False
    End Sub

    Private Sub rapor_bilanco_Y_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The table name is the KUL.tfrm prefix plus a fixed suffix.
        TABLO = KUL.tfrm & "malitablobil"

        form_ilkle()

        Lisan_Yukle("T-SET", Me)

    End Sub

    ''' <summary>
    ''' Outputs are cleared first, so an empty grid or a failed read leaves them empty and the form
    ''' stays open.
    ''' </summary>
    Private Sub XSEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XSEC.Click
        KOD = ""
        ADI = ""
        ID = ""
        If XGrid1.Rows.Count = 0 Then Exit Sub       ' --------> Geri dön
        Try
            KOD = NULA(XGrid1, XGrid1.X_Secili_Satir, "a_kod")
            ADI = NULA(XGrid1, XGrid1.X_Secili_Satir, "a_adi")
            ' NULN reads a number, which is stored here as text in ID.
            ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            SORU("Uyarı", "Seçilmek istenilen kayıt belirtilmemiş.", "T")
            Exit Sub       ' --------> Geri dön
        End Try

        Visible = False
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter in the search box runs the search and then moves focus to the grid.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            XBUL_Click(sender, e)
            XGrid1.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : XCIK_Click(sender, e)
        End Select
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Enter steps through the filters: field, then operator, then the search text.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ComboBox4.Focus()
        End If
    End Sub

    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub

    Private Sub XGrid1_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        ' Escape in the grid returns to the search box, where a second Escape cancels the form.
        If e.KeyCode = Keys.Escape Then TextBox1.Focus()
    End Sub

End Class
