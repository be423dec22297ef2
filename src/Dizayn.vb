' Builds a grid-based layout designer. Numbered labels along the top and left edges frame a
' 15-pixel grid, and the menu creates label fields on it. Clicking a field toggles its background
' between white and red, and red marks it as selected. The arrow, plus and minus keys then move or
' resize every red field by one cell. Drags go through the shared TASI slot: a MouseDown handler
' stores the control and starts DoDragDrop, DragEnter accepts the drag only while TASI is set, and
' DragDrop snaps the control to the grid and clears TASI.
Imports eyaz.eyazdll4

Public Class Dizayn
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Number of fields created so far. SAHA(0) to SAHA(m-1) are filled, and every loop over fields
    ''' stops at m - 1.
    ''' </summary>
    Public m As Long
    ''' <summary>
    ''' Highest index of SAHA, so at most EB + 1 fields fit.
    ''' </summary>
    Public Const EB As Long = 100
    Public SAHA(EB) As System.Windows.Forms.Label
    Public LSAT(80) As System.Windows.Forms.Label
    Public LSUT(256) As System.Windows.Forms.Label
    ''' <summary>
    ''' Cell height and width in pixels. Positions, sizes, key steps and the snapping on drop all
    ''' use these two values.
    ''' </summary>
    Public Const KY As Long = 15
    Public Const KX As Long = 15
    ''' <summary>
    ''' Declared with no type, so it is Object and calls such as TASI.NAME are resolved at run time.
    ''' It holds the control being dragged, or Nothing when no drag is under way.
    ''' </summary>
    Public TASI
    

    Private Sub SAHALAR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    Private Sub SAHALAR_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    Private Sub SAHALAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub SAHALAR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Selection is stored only in the background colour. The key handlers later find selected
        ' fields by comparing against the text "Color [Red]".
        If sender.BackColor.ToString = "Color [White]" Then
            sender.BackColor = Drawing.Color.Red
        Else
            sender.BackColor = Drawing.Color.White
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' TASI keeps the control being dragged, and Form1_DragDrop moves it and clears TASI, so
            ' TASI must be set before this call.
            TASI = sender
            sender.DoDragDrop(sender.Text, DragDropEffects.Move)
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
        End If
    End Sub
    Public Sub izgara()

    End Sub

    ''' <summary>
    ''' End stops the whole application at once.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        End
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ÇİZGİLERİ OLUŞTURUP GÖRSELİYE

        Me.AllowDrop = True
        Me.BackColor = Color.White
        Me.ForeColor = Color.Black

        ' Creates 67 row-number labels (0 to 66) in a column at x = 0, so row n sits at y = n *
        ' 15.
        For DD As Integer = 0 To 66
            LSAT(DD) = New Label
            LSAT(DD).AllowDrop = True
            LSAT(DD).Name = "SAT" & DD
            LSAT(DD).Tag = DD
            LSAT(DD).Left = 0
            LSAT(DD).Top = DD * KY
            LSAT(DD).Width = KY
            LSAT(DD).Height = KY
            LSAT(DD).Visible = True
            LSAT(DD).BorderStyle = BorderStyle.FixedSingle
            LSAT(DD).Text = DD.ToString
            LSAT(DD).Font = New Font("Arial", 6)
            LSAT(DD).TextAlign = ContentAlignment.MiddleCenter
            LSAT(DD).ForeColor = Color.Black
            Me.Controls.Add(LSAT(DD))
        Next
        ' Creates 137 column-number labels (0 to 136) along the top edge, so column n sits at x =
        ' n * 15.
        For DD As Integer = 0 To 136
            LSUT(DD) = New Label
            LSUT(DD).AllowDrop = True
            LSUT(DD).Name = "SUT" & DD
            LSUT(DD).Tag = DD
            LSUT(DD).Left = DD * KX
            LSUT(DD).Top = 0
            LSUT(DD).Width = KX
            LSUT(DD).Height = KY
            LSUT(DD).Visible = True
            LSUT(DD).BorderStyle = BorderStyle.FixedSingle
            LSUT(DD).Text = DD.ToString
            LSUT(DD).Font = New Font("Arial", 6)
            LSUT(DD).TextAlign = ContentAlignment.MiddleCenter
            LSUT(DD).ForeColor = Color.Black
            Me.Controls.Add(LSUT(DD))
        Next
        ' C1 and C2 stretch across the form and are sent behind the fields, so fields stay
        ' clickable above them.
        C1.Left = 0
        C1.Top = 150
        C1.Height = 3
        C1.Width = 5120
        C2.Left = 0
        C2.Top = 225
        C2.Height = 3
        C2.Width = 5120
        C1.SendToBack()
        C2.SendToBack()
        izgara()

        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

        ' Integer division turns the mouse position into a grid cell. For example, e.X = 47 gives
        ' 47 \ 15 = 3.
        MenuItem1.Text = "Sütün : " & (e.X \ KX)
        MenuItem2.Text = "Satır : " & (e.Y \ KY)

    End Sub

    Private Sub Form1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        'burda da aşağıda olduğu gibi bir sistem kullanıyorum. Form eğer boş bir yere tıklanırsa daha doğrusu
        'herhangi bir alana tıklanmazsa alanların seçimini siliyor.
        Dim AY As Long
        ' Clears the selection on every created field by turning it white.
        For AY = 0 To m - 1
            SAHA(AY).BackColor = Color.White
        Next
    End Sub

    Public Sub M_SOLA()
        'bu işlemi yapmadan önce kod bakımından biraz analiz yapmamız faydalı olur.
        'merak edenler öncelikle
        'bu form üzerinde kaç tane oluşturulan alan olduğuna baktıktan sonra bunların aktif veya pasif yani
        'hangi dizideki alanın aktif olduğunu araştırıcak. Daha sonra kullanıcı ok tuşlarını kullanarak
        'alanların yerini değiştirebiliyor
        'bu doğrultuda kod yazmanız size daha kolay olacaktır.
        Dim U As Long
        'burda son olarak bütün alanları tarıyorum aktif alanı biliyorum, bütün alanları bulunduğum bir döngü
        'içinde özellikle aktif olanı taratıyorum ve bunu for döngüsüyle yapıyorum.
        'şimdi aktif olanların kodları
        For U = 0 To m - 1
            If SAHA(U).BackColor.ToString = "Color [Red]" Then
                ' The check keeps a field from moving left of x = 15, the first cell after the
                ' row-number column. For example, Left 30 moves to 15, while Left 15 would give 0,
                ' which is below 15, so it stays.
                If SAHA(U).Left - KX >= KX Then
                    SAHA(U).Left = SAHA(U).Left - KX
                End If
            End If
        Next
    End Sub
    Public Sub M_SAGA()
        Dim U As Long
        For U = 0 To m - 1
            If SAHA(U).BackColor.ToString = "Color [Red]" Then
                SAHA(U).Left = SAHA(U).Left + KX
            End If
        Next
    End Sub
    Public Sub M_YUKARI()
        Dim U As Long
        For U = 0 To m - 1
            If SAHA(U).BackColor.ToString = "Color [Red]" Then
                ' The step is the field's own height, and the top limit is one cell. With Height
                ' 15, Top 30 moves to 15, but Top 15 stays so the field does not cover the
                ' column-number row.
                If SAHA(U).Top - SAHA(U).Height >= KY Then
                    SAHA(U).Top = SAHA(U).Top - SAHA(U).Height
                End If
            End If
        Next
        ' C1 and C2 move only vertically, and only while one of them is red.
        If C1.BackColor.ToString = "Color [Red]" Then C1.Top = C1.Top - KY
        If C2.BackColor.ToString = "Color [Red]" Then C2.Top = C2.Top - KY
    End Sub
    Public Sub M_ASAGI()
        Dim U As Long
        For U = 0 To m - 1
            If SAHA(U).BackColor.ToString = "Color [Red]" Then
                SAHA(U).Top = SAHA(U).Top + SAHA(U).Height
            End If
        Next
        If C1.BackColor.ToString = "Color [Red]" Then C1.Top = C1.Top + KY
        If C2.BackColor.ToString = "Color [Red]" Then C2.Top = C2.Top + KY
    End Sub
    Public Sub M_ARTI()
        Dim U As Long
        For U = 0 To m - 1
            If SAHA(U).BackColor.ToString = "Color [Red]" Then
                SAHA(U).Width = SAHA(U).Width + KX
            End If
        Next

    End Sub
    Public Sub M_EKSI()
        Dim U As Long
        For U = 0 To m - 1
            If SAHA(U).BackColor.ToString = "Color [Red]" Then
                ' Keeps the width at least one cell. Width 30 shrinks to 15, but 15 stays.
                If SAHA(U).Width - KX >= KX Then
                    SAHA(U).Width = SAHA(U).Width - KX
                End If
            End If
        Next
    End Sub
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Left
                M_SOLA()
            Case Keys.Right
                M_SAGA()
            Case Keys.Up
                M_YUKARI()
            Case Keys.Down
                M_ASAGI()
            ' Keys.Add and Keys.Subtract are the numeric keypad plus and minus keys.
            Case Keys.Add
                M_ARTI()
            Case Keys.Subtract
                M_EKSI()
        End Select

        ' Runs after every key press, including keys that match no case.
        izgara()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' Indices 0 to EB are valid, so the guard allows m = EB and refuses the field after that.
        If m > EB Then Exit Sub
        SAHA(m) = New Label
        SAHA(m).AllowDrop = True
        SAHA(m).Name = "ALAN" & m
        SAHA(m).Tag = m
        SAHA(m).Left = KX
        ' Stacks each new field one cell below the last, starting one cell down. For example, m =
        ' 2 gives Top = 2 * 15 + 15 = 45.
        SAHA(m).Top = (m * KY) + KY
        SAHA(m).Width = 150
        SAHA(m).Height = 15
        SAHA(m).Visible = True
        SAHA(m).BorderStyle = BorderStyle.FixedSingle
        SAHA(m).Text() = "Saha " & Str(m)

        ' Fields are created at run time, so their handlers are attached here instead of with
        ' Handles.
        AddHandler SAHA(m).Click, AddressOf SAHALAR_Click
        AddHandler SAHA(m).MouseMove, AddressOf SAHALAR_MouseMove
        AddHandler SAHA(m).MouseDown, AddressOf SAHALAR_MouseDown
        AddHandler SAHA(m).MouseUp, AddressOf SAHALAR_MouseUp

        Me.Controls.Add(SAHA(m))
        C1.SendToBack()
        C2.SendToBack()
        ' C1 and C2 are sent back and the new field is brought forward, so the new field stays on
        ' top of C1 and C2.
        SAHA(m).BringToFront()
        ' Incremented last, so m already counts this field for the loops in the key and click
        ' handlers.
        m = m + 1
    End Sub

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Any mouse press on the bare form deselects C1 and C2, so the up and down keys stop
        ' moving them.
        C1.BackColor = Color.Black
        C2.BackColor = Color.Black
        If e.Button = Windows.Forms.MouseButtons.Left Then
            izgara()
        End If
    End Sub
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        izgara()
    End Sub
    Private Sub Form1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        izgara()
    End Sub
    Private Sub C1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1.MouseDown
        ' Only one of C1 and C2 is red at a time, because pressing one turns the other black.
        C1.BackColor = Color.Red
        C2.BackColor = Color.Black
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TASI = sender
            sender.DoDragDrop(sender.Text, DragDropEffects.Move)
        End If
    End Sub
    Private Sub C2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C2.MouseDown
        C1.BackColor = Color.Black
        C2.BackColor = Color.Red

        If e.Button = Windows.Forms.MouseButtons.Left Then
            TASI = sender
            sender.DoDragDrop(sender.Text, DragDropEffects.Move)
        End If
    End Sub
    Private Sub Form1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter
        ' Drags started outside these handlers leave TASI empty, so the form refuses them.
        If TASI Is Nothing Then
            e.Effect = DragDropEffects.None
        Else
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub Form1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragOver

        MenuItem1.Text = "Sütün : " & (e.X \ KX)
        MenuItem2.Text = "Satır : " & ((e.Y \ KY) - 3) 'Üstteki 3 kontrol rakamı danışır.
    End Sub
    Private Sub Form1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop
        If TASI Is Nothing Then Exit Sub
        Dim XCO As Integer
        Dim YCO As Integer
        ' The drop point is shifted by the form's position and fixed offsets, then floored to a
        ' multiple of the cell size. For example, e.Y = 300 with Me.Top = 100 gives 159, then 159
        ' \ 15 = 10, then 150.
        YCO = e.Y - Me.Top - 41
        YCO = YCO \ KY
        YCO = YCO * KY
        XCO = e.X - Me.Left - 5
        XCO = XCO \ KX
        XCO = XCO * KX

        TASI.Top = YCO
        ' For C1 and C2 only the row changes, so they keep Left = 0. Any other control also takes
        ' the snapped column.
        If TASI.NAME <> "C1" And TASI.NAME <> "C2" Then TASI.Left = XCO
        ' Clearing TASI makes DragEnter refuse drags until the next MouseDown sets it again.
        TASI = Nothing

    End Sub


    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        ' Shows this group one cell in from the top-left corner at a fixed size, in front of the
        ' fields.
        GB1.Left = KX
        GB1.Top = KY
        GB1.Size = New Size(276, 182)
        GB1.Visible = True
        GB1.BringToFront()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        GB2.Left = KX
        GB2.Top = KY
        GB2.Size = New Size(276, 260)
        GB2.Visible = True
        GB2.BringToFront()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.GB1.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.GB2.Visible = False

    End Sub

    Private Sub L_ALANLAR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles L_ALANLAR.MouseDown
        GB2.BringToFront()

        ' Pressing this label drags the whole GB2 group, which DragDrop then places on the grid
        ' like a field.
        TASI = GB2
        GB2.DoDragDrop(GB2.Text, DragDropEffects.Move)
    End Sub

    Private Sub L_OZELLIK_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles L_OZELLIK.MouseDown
        GB1.BringToFront()

        TASI = GB1
        GB1.DoDragDrop(GB1.Text, DragDropEffects.Move)
    End Sub

    Private Sub L_ALANLAR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles L_ALANLAR.Click

    End Sub

    Private Sub GB1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GB1.Enter

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click

    End Sub
End Class
