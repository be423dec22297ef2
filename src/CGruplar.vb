' Builds a four-level cascading group filter for accounts. Each level's list is loaded from its
' own table, limited to children of the id picked one level up, and gets an extra entry with id 0
' that means no restriction. Init loads only the first level, and changing a level reloads every
' level below it, top-down, because each load reads its parent's current value. SQL_IN turns the
' current picks into a subquery of a_cid values from cari_g0, and the Gn_Id and Gn_Text properties
' read or set each level directly.
Imports eyaz.eyazdll4
Public Class CGruplar
    ''' <summary>
    ''' Only the top level is filled here; the lower levels fill through the change handlers.
    ''' </summary>
    Public Sub Init()
        g1_yukle()
    End Sub
    Public Property SQL_IN() As String
        Get
            Dim nesne As String = ""

            ' Val returns a Double, and comparing it with Nothing compares with 0. An id of 0 (the
            ' added catch-all entry) or a non-numeric value therefore adds no condition, and a 0
            ' at level 1 makes the whole property an empty string.
            If Val(Cg1.SelectedValue) <> Nothing Then
                nesne &= " SELECT a_cid"
                nesne &= " FROM " & KUL.tfrm & "cari_g0"
                nesne &= " WHERE (a_g1 = " & Val(Cg1.SelectedValue) & ")"

                ' The conditions nest, so a level counts only when every level above it is set.
                ' With picks 5, 0, 7 the result is " SELECT a_cid FROM <prefix>cari_g0 WHERE (a_g1
                ' = 5) GROUP BY a_cid", and the 7 is ignored.
                If Val(Cg2.SelectedValue) <> Nothing Then
                    nesne &= " AND (a_g2 = " & Val(Cg2.SelectedValue) & ")"
                    If Val(Cg3.SelectedValue) <> Nothing Then
                        nesne &= " AND (a_g3 = " & Val(Cg3.SelectedValue) & ")"
                        If Val(Cg4.SelectedValue) <> Nothing Then
                            nesne &= " AND (a_g4 = " & Val(Cg4.SelectedValue) & ")"
                        End If
                    End If
                End If

                ' Grouping returns each a_cid once, even when several rows match.
                nesne &= " GROUP BY a_cid"
            End If

            Return nesne

        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    ''' <summary>
    ''' The id getters go through Val, so an empty selection reads as 0, the same as the catch-all
    ''' entry.
    ''' </summary>
    Public Property G1_Id() As Long
        Get
            Return Val(Cg1.SelectedValue)
        End Get
        Set(ByVal Value As Long)
            ' Any exception from the assignment is discarded, and the selection stays wherever the
            ' control leaves it.
            Try
                Cg1.SelectedValue = Value
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property G1_Text() As String
        Get
            Return Cg1.Text
        End Get
        Set(ByVal Value As String)
            Try
                Cg1.Text = Value
            Catch ex As Exception
            End Try
        End Set
    End Property
    Public Property G2_Id() As Long
        Get
            Return Val(Cg2.SelectedValue)
        End Get
        Set(ByVal Value As Long)
            Try
                Cg2.SelectedValue = Value
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property G2_Text() As String
        Get
            Return Cg2.Text
        End Get
        Set(ByVal Value As String)
            Try
                Cg2.Text = Value
            Catch ex As Exception

            End Try

        End Set
    End Property
    Public Property G3_Id() As Long
        Get
            Return Val(Cg3.SelectedValue)
        End Get
        Set(ByVal Value As Long)
            Try
                Cg3.SelectedValue = Value
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property G3_Text() As String
        Get
            Return Cg3.Text
        End Get
        Set(ByVal Value As String)
            Try
                Cg3.Text = Value
            Catch ex As Exception

            End Try

        End Set
    End Property
    Public Property G4_Id() As Long
        Get
            Return Val(Cg4.SelectedValue)
        End Get
        Set(ByVal Value As Long)
            Try
                Cg4.SelectedValue = Value
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property G4_Text() As String
        Get
            Return Cg4.Text
        End Get
        Set(ByVal Value As String)
            Try
                Cg4.Text = Value
            Catch ex As Exception

            End Try

        End Set
    End Property

    Sub g1_yukle()
        Dim BthSQL As String = ""
        Dim Tablo As New DataTable


        ' When B_SQL is empty, nothing is loaded and the list keeps its previous contents.
        If B_SQL = "" Then Exit Sub
        BthSQL = ""
        BthSQL = "Select a_id, a_adi "
        BthSQL = BthSQL & " From " & KUL.tfrm & "cari_g1 "
        ' Id 0 is excluded because it is reserved for the XL_Tumu row added below.
        BthSQL = BthSQL & " Where a_id <> 0"
        BthSQL = BthSQL & " Order By a_adi"
        Tablo = SQL_TABLO(BthSQL, "T", True, True, True)
        Tablo.Rows.Add(0, XL_Tumu)

        LCD_doldur(Tablo, "a_id", "a_adi", Cg1)
        ' The level starts out on the catch-all entry.
        Cg1.Text = XL_Tumu
    End Sub
    Sub g2_yukle()
        Dim STab As New DataTable
        Dim Ssql As String = ""

        If B_SQL = "" Then Exit Sub
        Ssql = ""
        Ssql = "Select a_id, a_adi "
        Ssql = Ssql & " From " & KUL.tfrm & "cari_g2 "
        ' Children are matched by a_bid against the parent's id. When the parent is on the
        ' catch-all entry, this asks for a_bid = 0.
        Ssql = Ssql & " Where a_bid = " & Val(Cg1.SelectedValue) & ""
        Ssql = Ssql & " Order By a_adi"
        STab = SQL_TABLO(Ssql, "T", True, True, True)
        STab.Rows.Add(0, XL_Tumu)
        LCD_doldur(STab, "a_id", "a_adi", Cg2)
        Cg2.Text = XL_Tumu
    End Sub
    Sub g3_yukle()
        Dim STab As New DataTable
        Dim Ssql As String = ""

        If B_SQL = "" Then Exit Sub
        Ssql = ""
        Ssql = "Select a_id, a_adi "
        Ssql = Ssql & " From " & KUL.tfrm & "cari_g3 "
        Ssql = Ssql & " Where a_bid = " & Val(Cg2.SelectedValue) & ""
        Ssql = Ssql & " Order By a_adi"
        STab = SQL_TABLO(Ssql, "T", True, True, True)
        STab.Rows.Add(0, XL_Tumu)
        LCD_doldur(STab, "a_id", "a_adi", Cg3)
        Cg3.Text = XL_Tumu
    End Sub
    Sub g4_yukle()
        Dim STab As New DataTable
        Dim Ssql As String = ""

        If B_SQL = "" Then Exit Sub
        Ssql = ""
        Ssql = "Select a_id, a_adi "
        Ssql = Ssql & " From " & KUL.tfrm & "cari_g4 "
        Ssql = Ssql & " Where a_bid = " & Val(Cg3.SelectedValue) & ""
        Ssql = Ssql & " Order By a_adi"
        STab = SQL_TABLO(Ssql, "T", True, True, True)
        STab.Rows.Add(0, XL_Tumu)
        LCD_doldur(STab, "a_id", "a_adi", Cg4)
        Cg4.Text = XL_Tumu
    End Sub


    ''' <summary>
    ''' The order matters: g3_yukle reads level 2 only after g2_yukle has reset it, and g4_yukle
    ''' reads level 3 after that.
    ''' </summary>
    Private Sub Cg1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cg1.SelectedIndexChanged
        g2_yukle()
        g3_yukle()
        g4_yukle()

    End Sub

    Private Sub Cg2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cg2.SelectedIndexChanged
        g3_yukle()
        g4_yukle()
    End Sub

    ''' <summary>
    ''' Level 4 has no handler because no level depends on it.
    ''' </summary>
    Private Sub Cg3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cg3.SelectedIndexChanged
        g4_yukle()
    End Sub

    Private Sub CGruplar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
