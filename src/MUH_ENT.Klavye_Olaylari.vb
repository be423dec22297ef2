' Keyboard handling for the MUH_ENT form's text boxes. Enter moves focus to the next field, and
' the last field of certain tab pages instead switches to the next page and focuses its first
' field; the last of these jumps wrap back to the first page. F3 opens the A_YARDIM lookup dialog
' loaded with "HPLAN_Y", writes the chosen code into the active box and the chosen name into the
' matching H control. Key releases are passed to DOT_Key_Up, and leaving TextBox1 to TextBox10
' calls DEGER_ATA with each box and its paired H control. In WinForms, form-level key events see
' keys typed into child controls only when the form's KeyPreview is on.
Imports System.Data.OleDb
Imports System.Math
Imports eyaz.eyazdll4
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class MUH_ENT
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Enter handler. The exact type check means only plain TextBox controls take part. Subclasses,
   ''' grids and other editors keep their normal Enter behaviour.
   ''' </summary>
   Private Sub MUH_ENT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
      ' Compares the full type name as a string, so a control derived from TextBox gives a
      ' different name and is skipped.
      Dim deger = ActiveControl.GetType().FullName.ToString()
      If deger = "System.Windows.Forms.TextBox" Then
         If e.KeyChar = Chr(13) Then
            ' Marking Enter as handled keeps the carriage return out of the box, which stops a
            ' beep or an inserted line break.
            e.Handled = True
            ' Page jumps run 8 to page 1 (TextBox9), 14 to page 2 (TextBox15), 43 to page 3
            ' (TextBox45), 56 to page 4 (HL_LISTE1), HL_LISTE4 to page 5 (TextBox57), 62 to page 6
            ' (TextBox63) and 69 to page 0 (TextBox1). The page must be selected before Focus, or
            ' the target control is not shown yet.
            If ActiveControl.Name = "TextBox8" Then
               TabControl1.SelectedTab = TabControl1.TabPages(1)
               TextBox9.Focus()
               Exit Sub
            End If

            If ActiveControl.Name = "TextBox14" Then
               TabControl1.SelectedTab = TabControl1.TabPages(2)
               TextBox15.Focus()
               Exit Sub
            End If

            If ActiveControl.Name = "TextBox43" Then
               TabControl1.SelectedTab = TabControl1.TabPages(3)
               TextBox45.Focus()
               Exit Sub
            End If


            If ActiveControl.Name = "TextBox56" Then
               TabControl1.SelectedTab = TabControl1.TabPages(4)
               HL_LISTE1.Focus()
               Exit Sub
            End If


            ' HL_LISTE4 only reaches this test when it is a plain TextBox, because of the type
            ' check above.
            If ActiveControl.Name = "HL_LISTE4" Then
               TabControl1.SelectedTab = TabControl1.TabPages(5)
               TextBox57.Focus()
               Exit Sub
            End If

            If ActiveControl.Name = "TextBox62" Then
               TabControl1.SelectedTab = TabControl1.TabPages(6)
               TextBox63.Focus()
               Exit Sub
            End If

            If ActiveControl.Name = "TextBox69" Then
               ' Closes the cycle: Enter on the last field of the last page returns to the first
               ' field of the first page.
               TabControl1.SelectedTab = TabControl1.TabPages(0)
               TextBox1.Focus()
               Exit Sub
            End If

            ' The arguments are forward, tab stops only, nested containers included and no wrap.
            ' On the last tab stop of the form, focus therefore stays where it is.
            SelectNextControl(ActiveControl, True, True, True, False)
         End If
      End If
   End Sub


   ''' <summary>
   ''' Every key release in a plain TextBox goes to DOT_Key_Up, including Enter and arrow keys. No
   ''' key filtering happens here.
   ''' </summary>
   Private Sub MUH_ENT_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
      Dim deger = ActiveControl.GetType.FullName.ToString

      If deger = "System.Windows.Forms.TextBox" Then
         DOT_Key_Up(ActiveControl)
      End If

   End Sub

   ''' <summary>
   ''' F3 lookup. The dialog is created only when a plain TextBox is active, so F3 elsewhere does
   ''' nothing in this handler.
   ''' </summary>
   Private Sub MUH_ENT_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
      Dim KODLARI As A_YARDIM
      If e.KeyCode = Keys.F3 Then
         Dim deger = ActiveControl.GetType.FullName.ToString
         If deger = "System.Windows.Forms.TextBox" Then
            KODLARI = New A_YARDIM
            ' YUKLE must run before ShowDialog so the dialog has its "HPLAN_Y" list when it opens.
            KODLARI.YUKLE("HPLAN_Y")
            ' ShowDialog is modal, so KOD and ADI are read only after the user closes the dialog.
            KODLARI.ShowDialog()
            ' An empty KOD is treated as no selection. The box and its H control are then left
            ' unchanged.
            If (KODLARI.KOD <> "") Then
               ActiveControl.Text = KODLARI.KOD
               ' Pairs each box with the H control of the same number. Boxes 15, 18, 21, 24, 27,
               ' 30, 33, 36, 39 and 42 have no case. For example, choosing a code on TextBox15
               ' fills the box but updates no name.
               Select Case ActiveControl.Name
                        Case "TextBox1"
                            H1.Text = KODLARI.ADI
                        Case "TextBox2"
                            H2.Text = KODLARI.ADI
                        Case "TextBox3"
                            H3.Text = KODLARI.ADI
                        Case "TextBox4"
                            H4.Text = KODLARI.ADI
                        Case "TextBox5"
                            H5.Text = KODLARI.ADI
                        Case "TextBox6"
                            H6.Text = KODLARI.ADI
                        Case "TextBox7"
                            H7.Text = KODLARI.ADI
                        Case "TextBox8"
                            H8.Text = KODLARI.ADI
                        Case "TextBox9"
                            H9.Text = KODLARI.ADI
                        Case "TextBox10"
                            H10.Text = KODLARI.ADI
                        Case "TextBox11"
                            H11.Text = KODLARI.ADI
                        Case "TextBox12"
                            H12.Text = KODLARI.ADI
                        Case "TextBox13"
                            H13.Text = KODLARI.ADI
                        Case "TextBox14"
                            H14.Text = KODLARI.ADI
                        Case "TextBox16"
                            H16.Text = KODLARI.ADI
                        Case "TextBox17"
                            H17.Text = KODLARI.ADI
                        Case "TextBox19"
                            H19.Text = KODLARI.ADI
                        Case "TextBox20"
                            H20.Text = KODLARI.ADI
                        Case "TextBox22"
                            H22.Text = KODLARI.ADI
                        Case "TextBox23"
                            H23.Text = KODLARI.ADI
                        Case "TextBox25"
                            H25.Text = KODLARI.ADI
                        Case "TextBox26"
                            H26.Text = KODLARI.ADI
                        Case "TextBox28"
                            H28.Text = KODLARI.ADI
                        Case "TextBox29"
                            H29.Text = KODLARI.ADI
                        Case "TextBox31"
                            H31.Text = KODLARI.ADI
                        Case "TextBox32"
                            H32.Text = KODLARI.ADI
                        Case "TextBox34"
                            H34.Text = KODLARI.ADI
                        Case "TextBox35"
                            H35.Text = KODLARI.ADI
                        Case "TextBox37"
                            H37.Text = KODLARI.ADI
                        Case "TextBox38"
                            H38.Text = KODLARI.ADI
                        Case "TextBox40"
                            H40.Text = KODLARI.ADI
                        Case "TextBox41"
                            H41.Text = KODLARI.ADI
                        Case "TextBox43"
                            H43.Text = KODLARI.ADI
                        Case "TextBox44"
                            H44.Text = KODLARI.ADI
                        Case "TextBox45"
                            H45.Text = KODLARI.ADI
                        Case "TextBox46"
                            H46.Text = KODLARI.ADI
                        Case "TextBox47"
                            H47.Text = KODLARI.ADI
                        Case "TextBox48"
                            H48.Text = KODLARI.ADI
                        Case "TextBox49"
                            H49.Text = KODLARI.ADI
                        Case "TextBox50"
                            H50.Text = KODLARI.ADI
                        Case "TextBox51"
                            H51.Text = KODLARI.ADI
                        Case "TextBox52"
                            H52.Text = KODLARI.ADI
                        Case "TextBox53"
                            H53.Text = KODLARI.ADI
                        Case "TextBox54"
                            H54.Text = KODLARI.ADI
                        Case "TextBox55"
                            H55.Text = KODLARI.ADI
                        Case "TextBox56"
                            H56.Text = KODLARI.ADI
                        Case "TextBox57"
                            H57.Text = KODLARI.ADI
                        Case "TextBox58"
                            H58.Text = KODLARI.ADI
                        Case "TextBox59"
                            H59.Text = KODLARI.ADI
                        Case "TextBox60"
                            H60.Text = KODLARI.ADI
                        Case "TextBox61"
                            H61.Text = KODLARI.ADI

                        Case "TextBox70"
                            H70.Text = KODLARI.ADI
                        Case "TextBox62"
                            H62.Text = KODLARI.ADI
                        Case "TextBox63"
                            H63.Text = KODLARI.ADI
                        Case "TextBox64"
                            H64.Text = KODLARI.ADI
                        Case "TextBox65"
                            H65.Text = KODLARI.ADI
                        Case "TextBox66"
                            H66.Text = KODLARI.ADI
                        Case "TextBox67"
                            H67.Text = KODLARI.ADI
                        Case "TextBox68"
                            H68.Text = KODLARI.ADI
                        Case "TextBox69"
                            H69.Text = KODLARI.ADI
                        Case "TextBox71"
                            H71.Text = KODLARI.ADI
                        Case "TextBox72"
                            H72.Text = KODLARI.ADI
                        Case "TextBox73"
                            H73.Text = KODLARI.ADI
                        Case "TextBox74"
                            H74.Text = KODLARI.ADI
                        Case "TextBox75"
                            H75.Text = KODLARI.ADI
                        Case "TextBox76"
                            H76.Text = KODLARI.ADI
                        Case "TextBox77"
                            H77.Text = KODLARI.ADI
                        Case "TextBox78"
                            H78.Text = KODLARI.ADI
                        Case "TextBox79"
                            H79.Text = KODLARI.ADI
                        Case "TextBox80"
                            H80.Text = KODLARI.ADI
                        Case "TextBox81"
                            H81.Text = KODLARI.ADI
                        Case "TextBox82"
                            H82.Text = KODLARI.ADI
                        Case "TextBox83"
                            H83.Text = KODLARI.ADI
                        Case "TextBox84"
                            H84.Text = KODLARI.ADI
                    End Select
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' after its values have been read.
            KODLARI.Dispose()
            ' Puts focus back on the box that opened the lookup, because the modal dialog took it
            ' away.
            ActiveControl.Focus()
         End If
      End If

   End Sub

   Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

   End Sub

   ''' <summary>
   ''' LostFocus handlers for TextBox1 to TextBox10 each pass the box and the H control of the same
   ''' number to DEGER_ATA. These fire after F3 and Enter have moved focus away, so a typed or
   ''' looked-up code is processed on leaving the field.
   ''' </summary>
   Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
      Call DEGER_ATA(TextBox1, H1)
   End Sub

   Private Sub TextBox2_LostFocus(sender As Object, e As EventArgs) Handles TextBox2.LostFocus
      Call DEGER_ATA(TextBox2, H2)
   End Sub

   Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus
      Call DEGER_ATA(TextBox3, H3)
   End Sub

   Private Sub TextBox4_LostFocus(sender As Object, e As EventArgs) Handles TextBox4.LostFocus
      Call DEGER_ATA(TextBox4, H4)
   End Sub

   Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
      Call DEGER_ATA(TextBox5, H5)
   End Sub

   Private Sub TextBox6_LostFocus(sender As Object, e As EventArgs) Handles TextBox6.LostFocus
      Call DEGER_ATA(TextBox6, H6)
   End Sub

   Private Sub TextBox7_LostFocus(sender As Object, e As EventArgs) Handles TextBox7.LostFocus
      Call DEGER_ATA(TextBox7, H7)
   End Sub

   ''' <summary>
   ''' TextBox8 is also the Enter jump point to page 1. DEGER_ATA for it runs when focus moves to
   ''' TextBox9 on that page.
   ''' </summary>
   Private Sub TextBox8_LostFocus(sender As Object, e As EventArgs) Handles TextBox8.LostFocus
      Call DEGER_ATA(TextBox8, H8)
   End Sub

   Private Sub TextBox9_LostFocus(sender As Object, e As EventArgs) Handles TextBox9.LostFocus
      Call DEGER_ATA(TextBox9, H9)
   End Sub

   ''' <summary>
   ''' TextBox10 is the last box here with a LostFocus pairing to its H control. Higher-numbered
   ''' boxes get their H name only through the F3 lookup in this code.
   ''' </summary>
   Private Sub TextBox10_LostFocus(sender As Object, e As EventArgs) Handles TextBox10.LostFocus
      Call DEGER_ATA(TextBox10, H10)
   End Sub
End Class
