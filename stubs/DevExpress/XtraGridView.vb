' Stands in for DevExpress (DevExpress.XtraGrid.Views.Grid.GridView): the grid view, driving the
' DataGridView of its grid control. Row handles are the rows' places on screen.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridView
        Inherits ColumnView

        Private Const DugmeGen As Integer = 18
        Private _izgara As GridIzgara
        Private _kuruluyor As Boolean
        Private _oncekiSatir As Integer = GridControl.InvalidRowHandle
        Private _oncekiKolon As GridColumn
        Private _rowHeight As Integer = -1
        Private _editor As Control
        Private _aktifEditor As Global.DevExpress.XtraEditors.BaseEdit
        Private ReadOnly _fontlar As New Dictionary(Of Tuple(Of Font, FontStyle), Font)
        Private _suzmePanel As Panel
        Private ReadOnly _suzmeler As New Dictionary(Of GridColumn, String)

        Public ReadOnly Property OptionsBehavior As New ColumnViewOptionsBehavior
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public Property GroupPanelText As String = ""

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event FocusedColumnChanged As FocusedColumnChangedEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CellValueChanging As CellValueChangedEventHandler
        Public Event RowCellClick As RowCellClickEventHandler
        Public Event RowCellStyle As RowCellStyleEventHandler
        Public Event ShownEditor As EventHandler
        Public Event TopRowChanged As EventHandler
        Public Event LeftCoordChanged As EventHandler
        Public Event ColumnPositionChanged As EventHandler

        Public Sub New()
            Dim d As Action = Sub() SecenekleriUygula()
            OptionsBehavior.Degisti = d
            OptionsSelection.Degisti = d
            OptionsView.Degisti = d
            OptionsCustomization.Degisti = d
            Appearance.Degisti = d
        End Sub

        ''' <summary>The appearance the view is drawn with.</summary>
        Public ReadOnly Property PaintAppearance As GridViewAppearances
            Get
                ' PaintAppearance here hands back the very Appearance object that is set in code.
                ' In DevExpress it is a separate, read-only set of appearances computed for
                ' painting, with the skin's defaults filled in.
                Return Appearance
            End Get
        End Property

        Public Property RowHeight As Integer
            Get
                Return _rowHeight
            End Get
            Set(value As Integer)
                _rowHeight = value
                If _izgara Is Nothing OrElse value <= 0 Then Return
                _izgara.RowTemplate.Height = value
                For Each r As DataGridViewRow In _izgara.Rows
                    r.Height = value
                Next
            End Set
        End Property

        Public Overrides ReadOnly Property RowCount As Integer
            Get
                Return If(_izgara Is Nothing, 0, _izgara.Rows.Count)
            End Get
        End Property

#Region "Bağlantı"

        Protected Overrides Sub Bagla(grid As GridControl)
            _izgara = grid.Izgara
            AddHandler _izgara.CurrentCellChanged, AddressOf Izgara_CurrentCellChanged
            AddHandler _izgara.CellValueChanged, AddressOf Izgara_CellValueChanged
            AddHandler _izgara.CurrentCellDirtyStateChanged, AddressOf Izgara_CurrentCellDirtyStateChanged
            AddHandler _izgara.CellMouseClick, AddressOf Izgara_CellMouseClick
            AddHandler _izgara.CellFormatting, AddressOf Izgara_CellFormatting
            AddHandler _izgara.CellPainting, AddressOf Izgara_CellPainting
            AddHandler _izgara.CellValidating, AddressOf Izgara_CellValidating
            AddHandler _izgara.DataError, AddressOf Izgara_DataError
            AddHandler _izgara.EditingControlShowing, AddressOf Izgara_EditingControlShowing
            AddHandler _izgara.KeyDown, AddressOf Izgara_KeyDown
            AddHandler _izgara.KeyPress, AddressOf Izgara_KeyPress
            AddHandler _izgara.MouseDown, AddressOf Izgara_MouseDown
            AddHandler _izgara.Click, AddressOf Izgara_Click
            AddHandler _izgara.DoubleClick, AddressOf Izgara_DoubleClick
            AddHandler _izgara.Scroll, AddressOf Izgara_Scroll
            AddHandler _izgara.ColumnDisplayIndexChanged, AddressOf Izgara_ColumnDisplayIndexChanged
            AddHandler _izgara.ColumnWidthChanged, AddressOf Izgara_ColumnWidthChanged
            AddHandler _izgara.DataBindingComplete, AddressOf Izgara_DataBindingComplete
            AddHandler _izgara.EditorTusu, AddressOf Editor_KeyDown
            SecenekleriUygula()
            KaynakDegisti()
        End Sub

        Protected Overrides Sub Coz(grid As GridControl)
            Dim g = grid.Izgara
            RemoveHandler g.CurrentCellChanged, AddressOf Izgara_CurrentCellChanged
            RemoveHandler g.CellValueChanged, AddressOf Izgara_CellValueChanged
            RemoveHandler g.CurrentCellDirtyStateChanged, AddressOf Izgara_CurrentCellDirtyStateChanged
            RemoveHandler g.CellMouseClick, AddressOf Izgara_CellMouseClick
            RemoveHandler g.CellFormatting, AddressOf Izgara_CellFormatting
            RemoveHandler g.CellPainting, AddressOf Izgara_CellPainting
            RemoveHandler g.CellValidating, AddressOf Izgara_CellValidating
            RemoveHandler g.DataError, AddressOf Izgara_DataError
            RemoveHandler g.EditingControlShowing, AddressOf Izgara_EditingControlShowing
            RemoveHandler g.KeyDown, AddressOf Izgara_KeyDown
            RemoveHandler g.KeyPress, AddressOf Izgara_KeyPress
            RemoveHandler g.MouseDown, AddressOf Izgara_MouseDown
            RemoveHandler g.Click, AddressOf Izgara_Click
            RemoveHandler g.DoubleClick, AddressOf Izgara_DoubleClick
            RemoveHandler g.Scroll, AddressOf Izgara_Scroll
            RemoveHandler g.ColumnDisplayIndexChanged, AddressOf Izgara_ColumnDisplayIndexChanged
            RemoveHandler g.ColumnWidthChanged, AddressOf Izgara_ColumnWidthChanged
            RemoveHandler g.DataBindingComplete, AddressOf Izgara_DataBindingComplete
            RemoveHandler g.EditorTusu, AddressOf Editor_KeyDown
            If _izgara Is g Then _izgara = Nothing
        End Sub

        ''' <summary>Applies the options and appearances to the DataGridView.</summary>
        Private Sub SecenekleriUygula()
            If _izgara Is Nothing Then Return
            Dim hucreSec As Boolean = OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
            _izgara.SelectionMode = If(hucreSec, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
            _izgara.MultiSelect = OptionsSelection.MultiSelect
            _izgara.ReadOnly = Not OptionsBehavior.Editable OrElse OptionsBehavior.ReadOnly
            Dim a = Appearance
            Dim st = _izgara.DefaultCellStyle
            If a.Row.Options.UseBackColor Then st.BackColor = a.Row.BackColor
            If a.Row.Options.UseForeColor Then st.ForeColor = a.Row.ForeColor
            If a.Row.FontSet Then st.Font = a.Row.Font
            Dim secili = If(a.SelectedRow.Options.UseBackColor, a.SelectedRow, a.FocusedRow)
            If secili.Options.UseBackColor Then st.SelectionBackColor = secili.BackColor
            If secili.Options.UseForeColor Then st.SelectionForeColor = secili.ForeColor Else If secili.Options.UseBackColor Then st.SelectionForeColor = st.ForeColor
            _izgara.AlternatingRowsDefaultCellStyle.BackColor = If(OptionsView.EnableAppearanceEvenRow AndAlso a.EvenRow.Options.UseBackColor, a.EvenRow.BackColor, Color.Empty)
            If a.HeaderPanel.Options.UseBackColor OrElse a.HeaderPanel.Options.UseForeColor OrElse a.HeaderPanel.FontSet Then
                _izgara.EnableHeadersVisualStyles = False
                Dim h = _izgara.ColumnHeadersDefaultCellStyle
                If a.HeaderPanel.Options.UseBackColor Then h.BackColor = a.HeaderPanel.BackColor
                If a.HeaderPanel.Options.UseForeColor Then h.ForeColor = a.HeaderPanel.ForeColor
                If a.HeaderPanel.FontSet Then h.Font = a.HeaderPanel.Font
            End If
            GridControl.UstBoslukAyarla(If(OptionsView.ShowViewCaption, Math.Max(22, a.ViewCaption.Font.Height + 8), 0))
            KolonlariKur()
            SuzmeSatiriUygula()
        End Sub

#End Region

#Region "Kolonlar ve veri"

        ''' <summary>The table behind the data source, if it is one.</summary>
        Private Function Tablo() As DataTable
            Dim k As Object = DataSource
            If TypeOf k Is BindingSource Then k = DirectCast(k, BindingSource).List
            If TypeOf k Is DataView Then Return DirectCast(k, DataView).Table
            Return TryCast(k, DataTable)
        End Function

        Friend Overrides Sub KolonlarDegisti()
            KolonlariKur()
        End Sub

        Friend Overrides Sub KolonDegisti(c As GridColumn)
            If _kuruluyor OrElse _izgara Is Nothing Then Return
            If IzgaraKolonu(c) Is Nothing Then KolonlariKur() : Return
            _kuruluyor = True
            Try
                KolonUygula(c)
                SiraUygula()
            Finally
                _kuruluyor = False
            End Try
        End Sub

        ''' <summary>Binds the DataGridView to the control's data source; with no columns yet, makes one for each field.</summary>
        Friend Overrides Sub KaynakDegisti()
            If _izgara Is Nothing Then Return
            _izgara.EndEdit()
            Dim kaynak = DataSource
            If Columns.Count = 0 AndAlso kaynak IsNot Nothing Then PopulateColumns()
            HesapliKolonlar()
            KolonlariKur()
            _kuruluyor = True
            Try
                _izgara.DataMember = ""
                _izgara.DataSource = Liste()
            Finally
                _kuruluyor = False
            End Try
            RowHeight = _rowHeight
            OdakBildir()
        End Sub

        ''' <summary>Turns a column's UnboundExpression into a computed column of the table.</summary>
        Private Sub HesapliKolonlar()
            Dim t = Tablo()
            If t Is Nothing Then Return
            For Each c In Columns
                If c.UnboundExpression = "" OrElse c.FieldName = "" Then Continue For
                Dim ifade = c.UnboundExpression.Replace("==", "=").Replace("!=", "<>").Replace("&&", " AND ").Replace("||", " OR ")
                If t.Columns.Contains(c.FieldName) Then
                    Dim dc = t.Columns(c.FieldName)
                    If dc.Expression <> "" AndAlso dc.Expression <> ifade Then dc.Expression = ifade
                    Continue For
                End If
                ' A choice between True and False makes a check box column.
                Dim tip As Type = If(Text.RegularExpressions.Regex.IsMatch(ifade, ",\s*(True|False)\s*,\s*(True|False)\s*\)\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase), GetType(Boolean), GetType(Object))
                Try
                    t.Columns.Add(c.FieldName, tip, ifade)
                Catch ex As EvaluateException
                    ' an expression naming a field the data lacks leaves the column empty, as the grid shows it
                End Try
            Next
        End Sub

        Private Function VeriTipi(c As GridColumn) As Type
            Dim t = Tablo()
            If t IsNot Nothing AndAlso c.FieldName <> "" AndAlso t.Columns.Contains(c.FieldName) Then Return t.Columns(c.FieldName).DataType
            Return Nothing
        End Function

        Private Function IzgaraKolonu(c As GridColumn) As DataGridViewColumn
            If _izgara Is Nothing OrElse c Is Nothing Then Return Nothing
            For Each k As DataGridViewColumn In _izgara.Columns
                If k.Tag Is c Then Return k
            Next
            Return Nothing
        End Function

        Private Function GridKolonu(index As Integer) As GridColumn
            If _izgara Is Nothing OrElse index < 0 OrElse index >= _izgara.Columns.Count Then Return Nothing
            Return TryCast(_izgara.Columns(index).Tag, GridColumn)
        End Function

        ''' <summary>Makes the DataGridView's columns match the view's columns.</summary>
        Private Sub KolonlariKur()
            If _izgara Is Nothing OrElse _kuruluyor Then Return
            _kuruluyor = True
            Try
                For i = _izgara.Columns.Count - 1 To 0 Step -1
                    Dim gc = TryCast(_izgara.Columns(i).Tag, GridColumn)
                    If gc Is Nothing OrElse Not Columns.Contains(gc) Then _izgara.Columns.RemoveAt(i)
                Next
                For Each gc In Columns
                    KolonUygula(gc)
                Next
                SiraUygula()
            Finally
                _kuruluyor = False
            End Try
            SuzmeKutulariniDiz()
        End Sub

        ''' <summary>Makes (or remakes, when its kind of cell changes) the DataGridView column of a view column and sets it.</summary>
        Private Sub KolonUygula(gc As GridColumn)
            Dim tip = VeriTipi(gc)
            Dim onay As Boolean = tip Is GetType(Boolean)
            Dim k = IzgaraKolonu(gc)
            If k IsNot Nothing AndAlso (TypeOf k Is DataGridViewCheckBoxColumn) <> onay Then _izgara.Columns.Remove(k) : k = Nothing
            If k Is Nothing Then
                k = If(onay, CType(New DataGridViewCheckBoxColumn, DataGridViewColumn), New DataGridViewTextBoxColumn)
                k.Tag = gc
                _izgara.Columns.Add(k)
            End If
            k.Name = If(gc.Name <> "", gc.Name, gc.FieldName)
            k.DataPropertyName = gc.FieldName
            k.HeaderText = gc.GetCaption
            k.Visible = gc.Visible
            If gc.Width > 0 Then k.Width = gc.Width
            ' a check box on a field of another kind than Boolean (OnayKutusu) and a drop-down (Secim) are drawn and set by the view itself
            k.ReadOnly = SaltOkunur(gc) OrElse OnayKutusu(gc) IsNot Nothing OrElse Secim(gc) IsNot Nothing
            k.SortMode = If(OptionsCustomization.AllowSort AndAlso gc.OptionsColumn.AllowSort <> DefaultBoolean.False,
                            DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            Dim st = k.DefaultCellStyle
            st.Format = gc.DisplayFormat.HucreBicimi
            st.Padding = If(TypeOf gc.ColumnEdit Is RepositoryItemButtonEdit OrElse Secim(gc) IsNot Nothing, New Padding(0, 0, DugmeGen + 2, 0), Padding.Empty)
            Dim ac = gc.AppearanceCell
            If ac.Options.UseBackColor Then st.BackColor = ac.BackColor
            If ac.Options.UseForeColor Then st.ForeColor = ac.ForeColor
            If ac.FontSet Then st.Font = ac.Font
            Select Case ac.TextOptions.HAlignment
                Case HorzAlignment.Near : st.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case HorzAlignment.Center : st.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Far : st.Alignment = DataGridViewContentAlignment.MiddleRight
                Case Else
                    If tip IsNot Nothing AndAlso Secim(gc) Is Nothing AndAlso (tip Is GetType(Decimal) OrElse tip Is GetType(Double) OrElse tip Is GetType(Single) OrElse
                       tip Is GetType(Integer) OrElse tip Is GetType(Long) OrElse tip Is GetType(Short)) Then st.Alignment = DataGridViewContentAlignment.MiddleRight
            End Select
            Dim ah = gc.AppearanceHeader
            If ah.Options.UseBackColor OrElse ah.Options.UseForeColor OrElse ah.FontSet Then
                _izgara.EnableHeadersVisualStyles = False
                If ah.Options.UseBackColor Then k.HeaderCell.Style.BackColor = ah.BackColor
                If ah.Options.UseForeColor Then k.HeaderCell.Style.ForeColor = ah.ForeColor
                If ah.FontSet Then k.HeaderCell.Style.Font = ah.Font
            End If
        End Sub

        Private Function SaltOkunur(gc As GridColumn) As Boolean
            Return _izgara.ReadOnly OrElse Not gc.OptionsColumn.AllowEdit OrElse gc.OptionsColumn.ReadOnly OrElse
                   (gc.ColumnEdit IsNot Nothing AndAlso gc.ColumnEdit.ReadOnly) OrElse gc.UnboundExpression <> ""
        End Function

        ''' <summary>The check box editor of a column whose field is not Boolean (a number such as 0/1); Nothing for other columns.</summary>
        Private Function OnayKutusu(gc As GridColumn) As RepositoryItemCheckEdit
            If gc Is Nothing OrElse VeriTipi(gc) Is GetType(Boolean) Then Return Nothing
            Return TryCast(gc.ColumnEdit, RepositoryItemCheckEdit)
        End Function

        ''' <summary>A check editor's value for a field of another kind: True and False stand for 1 and 0 on numbers.</summary>
        Private Shared Function OnayDegeri(deger As Object, tip As Type) As Object
            If tip Is Nothing Then Return deger
            If TypeOf deger Is Boolean AndAlso tip IsNot GetType(String) Then deger = If(CBool(deger), 1, 0)
            Try
                Return Convert.ChangeType(deger, tip, Globalization.CultureInfo.InvariantCulture)
            Catch ex As Exception
                Return deger
            End Try
        End Function

        ''' <summary>The drop-down editor of a column that has its list; Nothing for other columns.</summary>
        Private Function Secim(gc As GridColumn) As RepositoryItemLookUpEdit
            Dim ed = If(gc Is Nothing, Nothing, TryCast(gc.ColumnEdit, RepositoryItemLookUpEdit))
            If ed Is Nothing OrElse ed.ValueMember = "" Then Return Nothing
            If TypeOf ed.DataSource Is DataTable OrElse TypeOf ed.DataSource Is DataView Then Return ed
            Return Nothing
        End Function

        Private Shared Function SecimSatirlari(ed As RepositoryItemLookUpEdit) As IEnumerable(Of DataRow)
            Dim dv = TryCast(ed.DataSource, DataView)
            If dv IsNot Nothing Then Return dv.Cast(Of DataRowView)().Select(Function(r) r.Row)
            Return DirectCast(ed.DataSource, DataTable).Rows.Cast(Of DataRow)()
        End Function

        ''' <summary>The text a drop-down shows for a value: the DisplayMember of the list's row whose ValueMember holds it.</summary>
        Private Shared Function SecimMetni(ed As RepositoryItemLookUpEdit, deger As Object) As String
            If deger Is Nothing OrElse IsDBNull(deger) Then Return ""
            Dim aranan = Convert.ToString(deger, Globalization.CultureInfo.InvariantCulture)
            Dim gosterilen = If(ed.DisplayMember = "", ed.ValueMember, ed.DisplayMember)
            For Each r In SecimSatirlari(ed)
                If r.Table.Columns.Contains(ed.ValueMember) AndAlso Convert.ToString(r(ed.ValueMember), Globalization.CultureInfo.InvariantCulture) = aranan Then
                    Return If(r.Table.Columns.Contains(gosterilen), Convert.ToString(r(gosterilen)), aranan)
                End If
            Next
            Return Convert.ToString(deger)
        End Function

        ''' <summary>Opens the list of a drop-down cell under it; the row picked sets the cell to its ValueMember.
        ''' Opening it raises ShownEditor with ActiveEditor a LookUpEdit over a copy of the column's list: a handler may narrow
        ''' that list or close the editor (HideEditor) before it is shown.</summary>
        Private Sub SecimAc(satir As Integer, gc As GridColumn)
            Dim ed = Secim(gc)
            Dim k = IzgaraKolonu(gc)
            If ed Is Nothing OrElse k Is Nothing OrElse SaltOkunur(gc) OrElse Not SatirGecerli(satir) Then Return
            Dim aktif As New Global.DevExpress.XtraEditors.LookUpEdit(New RepositoryItemLookUpEdit With {.DataSource = ed.DataSource, .ValueMember = ed.ValueMember, .DisplayMember = ed.DisplayMember}) With {
                .Oku = Function() GetRowCellValue(satir, gc), .Yaz = Sub(d) SetRowCellValue(satir, gc, d)}
            _aktifEditor = aktif
            RaiseEvent ShownEditor(Me, EventArgs.Empty)
            If _aktifEditor IsNot aktif Then Return
            If TypeOf aktif.Properties.DataSource Is DataTable OrElse TypeOf aktif.Properties.DataSource Is DataView Then ed = aktif.Properties
            Dim liste As New ContextMenuStrip
            Dim gosterilen = If(ed.DisplayMember = "", ed.ValueMember, ed.DisplayMember)
            For Each r In SecimSatirlari(ed)
                Dim deger = r(ed.ValueMember)
                Dim oge = liste.Items.Add(If(r.Table.Columns.Contains(gosterilen), Convert.ToString(r(gosterilen)), Convert.ToString(deger)))
                AddHandler oge.Click, Sub()
                                          RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(satir, gc, deger))
                                          SetRowCellValue(satir, gc, deger)
                                      End Sub
            Next
            AddHandler liste.Closed, Sub()
                                         If _aktifEditor Is aktif Then _aktifEditor = Nothing
                                         liste.BeginInvoke(New Action(AddressOf liste.Dispose))
                                     End Sub
            Dim alan = _izgara.GetCellDisplayRectangle(k.Index, satir, False)
            liste.Show(_izgara, New Point(alan.Left, alan.Bottom))
        End Sub

        Private Function Isaretli(gc As GridColumn, deger As Object) As Boolean
            Dim ed = OnayKutusu(gc)
            If ed Is Nothing OrElse deger Is Nothing OrElse IsDBNull(deger) Then Return False
            Return Object.Equals(OnayDegeri(ed.ValueChecked, deger.GetType), deger)
        End Function

        ''' <summary>Screen order: visible columns by VisibleIndex, the hidden ones after them.</summary>
        Private Sub SiraUygula()
            Dim sira = Columns.OrderBy(Function(c) If(c.Visible, c.VisibleIndex, Integer.MaxValue)).ThenBy(Function(c) Columns.IndexOf(c)).ToList()
            For i = 0 To sira.Count - 1
                Dim k = IzgaraKolonu(sira(i))
                If k IsNot Nothing AndAlso k.DisplayIndex <> i Then k.DisplayIndex = i
            Next
        End Sub

        ''' <summary>Makes a visible column for each field of the data source, replacing the columns.</summary>
        Public Sub PopulateColumns()
            Dim alanlar As New List(Of String)
            Dim t = Tablo()
            If t IsNot Nothing Then
                For Each dc As DataColumn In t.Columns
                    alanlar.Add(dc.ColumnName)
                Next
            ElseIf TypeOf DataSource Is IList AndAlso DirectCast(DataSource, IList).Count > 0 Then
                For Each p As PropertyDescriptor In TypeDescriptor.GetProperties(DirectCast(DataSource, IList)(0))
                    alanlar.Add(p.Name)
                Next
            End If
            Dim eski = _kuruluyor
            _kuruluyor = True
            Try
                Columns.Clear()
                For Each a In alanlar
                    Columns.Add(New GridColumn With {.FieldName = a, .Name = "col" & a, .Caption = a, .Visible = True})
                Next
            Finally
                _kuruluyor = eski
            End Try
            KolonlariKur()
        End Sub

        ''' <summary>
        ''' Only a DataView data source loses its RowFilter here. A DataTable, BindingSource or list
        ''' source is left as it is, and the text in the filter-row boxes stays in place. DevExpress
        ''' keeps column filters inside the view and clears them, filter-row criteria included,
        ''' whatever the data source is.
        ''' </summary>
        Public Sub ClearColumnsFilter()
            Dim dv = TryCast(DataSource, DataView)
            If dv IsNot Nothing Then dv.RowFilter = ""
        End Sub

        ''' <summary>
        ''' Only a DataView data source has its Sort cleared, along with the header glyphs.
        ''' DevExpress resets the columns' own sort order inside the view, whatever kind of source
        ''' is bound.
        ''' </summary>
        Public Sub ClearSorting()
            Dim dv = TryCast(DataSource, DataView)
            If dv IsNot Nothing Then dv.Sort = ""
            If _izgara IsNot Nothing Then
                For Each k As DataGridViewColumn In _izgara.Columns
                    k.HeaderCell.SortGlyphDirection = SortOrder.None
                Next
            End If
        End Sub

#End Region

#Region "Satırlar ve hücreler"

        Private Function SatirGecerli(rowHandle As Integer) As Boolean
            Return _izgara IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < _izgara.Rows.Count
        End Function

        Private Function KolonBul(column As Object) As GridColumn
            If TypeOf column Is GridColumn Then Return DirectCast(column, GridColumn)
            Dim ad = Convert.ToString(column)
            Return Columns(ad)
        End Function

        Private Function AlanAdi(column As Object) As String
            If TypeOf column Is GridColumn Then Return DirectCast(column, GridColumn).FieldName
            Return Convert.ToString(column)
        End Function

        ''' <summary>The value of a row's field (DBNull for an empty field of a table), or Nothing for no such row.</summary>
        Public Overrides Function GetRowCellValue(rowHandle As Integer, column As Object) As Object
            If Not SatirGecerli(rowHandle) Then Return Nothing
            Dim alan = AlanAdi(column)
            Dim oge = _izgara.Rows(rowHandle).DataBoundItem
            Dim drv = TryCast(oge, DataRowView)
            If drv IsNot Nothing Then
                If drv.Row.Table.Columns.Contains(alan) Then Return drv(alan)
            ElseIf oge IsNot Nothing Then
                Dim p = TypeDescriptor.GetProperties(oge).Find(alan, True)
                If p IsNot Nothing Then Return p.GetValue(oge)
            End If
            Dim k = IzgaraKolonu(KolonBul(column))
            If k IsNot Nothing Then Return _izgara.Rows(rowHandle).Cells(k.Index).Value
            Return Nothing
        End Function

        Public Function GetFocusedRowCellValue(column As Object) As Object
            Return GetRowCellValue(FocusedRowHandle, column)
        End Function

        ''' <summary>The cell's text as its column shows it (a drop-down's text, the display format), without formatting the cell: a RowCellStyle handler may call it.</summary>
        Public Function GetRowCellDisplayText(rowHandle As Integer, column As Object) As String
            Dim gc = KolonBul(column)
            Dim v = GetRowCellValue(rowHandle, column)
            If v Is Nothing OrElse v Is DBNull.Value Then Return ""
            If Secim(gc) IsNot Nothing Then Return SecimMetni(Secim(gc), v)
            Dim f = If(gc Is Nothing, "", gc.DisplayFormat.HucreBicimi)
            Return If(f <> "" AndAlso TypeOf v Is IFormattable, DirectCast(v, IFormattable).ToString(f, Nothing), Convert.ToString(v))
        End Function

        Private Function GetDataRow(rowHandle As Integer) As DataRow
            If Not SatirGecerli(rowHandle) Then Return Nothing
            Dim drv = TryCast(_izgara.Rows(rowHandle).DataBoundItem, DataRowView)
            Return If(drv Is Nothing, Nothing, drv.Row)
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(FocusedRowHandle)
        End Function

        Private Shared Function Donustur(value As Object, tip As Type) As Object
            If value Is Nothing OrElse value Is DBNull.Value Then Return DBNull.Value
            If tip Is Nothing OrElse tip Is GetType(Object) OrElse tip.IsInstanceOfType(value) Then Return value
            If tip Is GetType(String) Then Return Convert.ToString(value)
            If TypeOf value Is String AndAlso DirectCast(value, String).Trim() = "" Then Return DBNull.Value
            Try
                Return Convert.ChangeType(value, tip, Globalization.CultureInfo.CurrentCulture)
            Catch ex As Exception
                Return Convert.ChangeType(value, tip, Globalization.CultureInfo.InvariantCulture)
            End Try
        End Function

        ''' <summary>Writes a row's field and raises CellValueChanged for its column.</summary>
        Public Overrides Sub SetRowCellValue(rowHandle As Integer, column As Object, value As Object)
            If Not SatirGecerli(rowHandle) Then Return
            Dim gc = KolonBul(column)
            Dim alan = AlanAdi(column)
            Dim oge = _izgara.Rows(rowHandle).DataBoundItem
            Dim drv = TryCast(oge, DataRowView)
            If drv IsNot Nothing AndAlso drv.Row.Table.Columns.Contains(alan) Then
                Dim dc = drv.Row.Table.Columns(alan)
                If dc.Expression <> "" Then Return
                drv(alan) = Donustur(value, dc.DataType)
                ' the value is kept at once, as the grid keeps a set cell: DataTable.Select sees it
                drv.EndEdit()
            ElseIf drv Is Nothing AndAlso oge IsNot Nothing AndAlso TypeDescriptor.GetProperties(oge).Find(alan, True) IsNot Nothing Then
                Dim p = TypeDescriptor.GetProperties(oge).Find(alan, True)
                p.SetValue(oge, If(value Is DBNull.Value, Nothing, Donustur(value, p.PropertyType)))
            Else
                Dim k = IzgaraKolonu(gc)
                If k Is Nothing Then Return
                _izgara.Rows(rowHandle).Cells(k.Index).Value = value
                Return
            End If
            _izgara.InvalidateRow(rowHandle)
            If gc IsNot Nothing Then RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, gc, value))
        End Sub

        ''' <summary>Adds an empty row to the data (a table of the columns' fields when there is none yet) and focuses it.</summary>
        Public Sub AddNewRow()
            ' The empty row is added to the table or list at once and is focused at its place
            ' among the rows. In DevExpress, AddNewRow focuses a pending new-item row whose handle
            ' is GridControl.NewItemRowHandle, and that row reaches the data source only when it
            ' is committed.
            If _izgara Is Nothing Then Return
            _izgara.EndEdit()
            Dim t = Tablo()
            If t Is Nothing AndAlso GridControl.DataSource Is Nothing Then
                t = New DataTable
                For Each c In Columns
                    If c.FieldName <> "" AndAlso Not t.Columns.Contains(c.FieldName) Then t.Columns.Add(c.FieldName, GetType(Object))
                Next
                GridControl.DataSource = t
            End If
            Dim yeni As Object
            If t IsNot Nothing Then
                Dim r = t.NewRow()
                t.Rows.Add(r)
                yeni = r
            ElseIf TypeOf DataSource Is IBindingList AndAlso DirectCast(DataSource, IBindingList).AllowNew Then
                yeni = DirectCast(DataSource, IBindingList).AddNew()
            Else
                Return
            End If
            For i = _izgara.Rows.Count - 1 To 0 Step -1
                Dim oge = _izgara.Rows(i).DataBoundItem
                If oge Is yeni OrElse (TypeOf oge Is DataRowView AndAlso DirectCast(oge, DataRowView).Row Is yeni) Then
                    FocusedRowHandle = i
                    Exit For
                End If
            Next
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            If Not SatirGecerli(rowHandle) Then Return
            If _izgara.IsCurrentCellInEditMode Then _izgara.CancelEdit() : _izgara.EndEdit()
            Dim oge = _izgara.Rows(rowHandle).DataBoundItem
            If TypeOf oge Is DataRowView Then
                DirectCast(oge, DataRowView).Delete()
            ElseIf TypeOf DataSource Is IList AndAlso Not DirectCast(DataSource, IList).IsFixedSize Then
                DirectCast(DataSource, IList).Remove(oge)
            ElseIf GridControl.DataSource Is Nothing Then
                _izgara.Rows.RemoveAt(rowHandle)
            End If
        End Sub

        Public Sub DeleteSelectedRows()
            For Each h In GetSelectedRows().OrderByDescending(Function(x) x)
                DeleteRow(h)
            Next
        End Sub

#End Region

#Region "Odak ve seçim"

        Public Overrides Property FocusedRowHandle As Integer
            Get
                If _izgara Is Nothing OrElse _izgara.CurrentCellAddress.Y < 0 Then Return GridControl.InvalidRowHandle
                Return _izgara.CurrentCellAddress.Y
            End Get
            Set(value As Integer)
                If _izgara Is Nothing OrElse _izgara.Rows.Count = 0 Then Return
                If value >= _izgara.Rows.Count Then value = _izgara.Rows.Count - 1
                If value < 0 Then Return
                Dim k As Integer = _izgara.CurrentCellAddress.X
                If k < 0 OrElse Not _izgara.Columns(k).Visible Then
                    Dim ilk = _izgara.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
                    If ilk Is Nothing Then Return
                    k = ilk.Index
                End If
                Try
                    _izgara.CurrentCell = _izgara(k, value)
                Catch ex As InvalidOperationException
                End Try
            End Set
        End Property

        ''' <summary>The focused column, kept while the grid has no current cell (no rows).</summary>
        Private _odakKolon As GridColumn

        ''' <summary>The current cell's column; without rows the column focused last, or else the first visible one.</summary>
        Public Overrides Property FocusedColumn As GridColumn
            Get
                If _izgara Is Nothing Then Return Nothing
                If _izgara.CurrentCellAddress.X >= 0 Then
                    _odakKolon = GridKolonu(_izgara.CurrentCellAddress.X)
                    Return _odakKolon
                End If
                Dim k = IzgaraKolonu(_odakKolon)
                If k IsNot Nothing AndAlso k.Visible Then Return _odakKolon
                Dim ilk = _izgara.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
                If ilk Is Nothing Then Return Nothing
                Return GridKolonu(ilk.Index)
            End Get
            Set(value As GridColumn)
                Dim k = IzgaraKolonu(value)
                If k Is Nothing OrElse Not k.Visible Then Return
                _odakKolon = value
                If _izgara.Rows.Count = 0 Then Return
                Dim s = Math.Max(0, _izgara.CurrentCellAddress.Y)
                Try
                    _izgara.CurrentCell = _izgara(k.Index, s)
                Catch ex As InvalidOperationException
                End Try
            End Set
        End Property

        ''' <summary>Raises FocusedRowChanged and FocusedColumnChanged when the current cell has moved.</summary>
        Private Sub OdakBildir()
            Dim satir = FocusedRowHandle
            Dim kolon = FocusedColumn
            If satir <> _oncekiSatir Then
                Dim onceki = _oncekiSatir
                _oncekiSatir = satir
                GridControl.DetaylariGoster()
                RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(onceki, satir))
            End If
            If kolon IsNot _oncekiKolon Then
                Dim onceki = _oncekiKolon
                _oncekiKolon = kolon
                RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(onceki, kolon))
            End If
        End Sub

        Public Function GetSelectedRows() As Integer()
            If _izgara Is Nothing Then Return New Integer() {}
            Dim l As New SortedSet(Of Integer)
            If _izgara.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                For Each r As DataGridViewRow In _izgara.SelectedRows
                    l.Add(r.Index)
                Next
            Else
                For Each c As DataGridViewCell In _izgara.SelectedCells
                    l.Add(c.RowIndex)
                Next
            End If
            Return l.ToArray()
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Function IsRowSelected(rowHandle As Integer) As Boolean
            If Not SatirGecerli(rowHandle) Then Return False
            Dim r = _izgara.Rows(rowHandle)
            If r.Selected Then Return True
            For Each c As DataGridViewCell In r.Cells
                If c.Selected Then Return True
            Next
            Return False
        End Function

        Public Sub SelectRow(rowHandle As Integer)
            If Not SatirGecerli(rowHandle) Then Return
            If _izgara.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                _izgara.Rows(rowHandle).Selected = True
            Else
                For Each c As DataGridViewCell In _izgara.Rows(rowHandle).Cells
                    If c.Visible Then c.Selected = True
                Next
            End If
        End Sub

        Public Overrides Sub UnselectRow(rowHandle As Integer)
            If Not SatirGecerli(rowHandle) Then Return
            _izgara.Rows(rowHandle).Selected = False
            For Each c As DataGridViewCell In _izgara.Rows(rowHandle).Cells
                c.Selected = False
            Next
        End Sub

        Public Sub ClearSelection()
            If _izgara IsNot Nothing Then _izgara.ClearSelection()
        End Sub

        Public Sub SelectAll()
            If _izgara IsNot Nothing AndAlso _izgara.MultiSelect Then _izgara.SelectAll()
        End Sub

#End Region

#Region "Düzenleyici"

        ''' <summary>The editor of the cell being edited: a TextEdit while a cell's text is edited, a LookUpEdit while a drop-down's
        ''' list is open; Nothing otherwise.</summary>
        Public ReadOnly Property ActiveEditor As Global.DevExpress.XtraEditors.BaseEdit
            Get
                If _aktifEditor IsNot Nothing Then Return _aktifEditor
                If _izgara Is Nothing OrElse Not _izgara.IsCurrentCellInEditMode OrElse _editor Is Nothing Then Return Nothing
                Dim kutu = _editor
                ' A new TextEdit wrapper is made on each read, so two reads during one edit give
                ' different objects. In DevExpress, ActiveEditor stays the same in-place editor
                ' instance while the cell is edited.
                Return New Global.DevExpress.XtraEditors.TextEdit With {.Oku = Function() kutu.Text, .Yaz = Sub(d) kutu.Text = Convert.ToString(d)}
            End Get
        End Property

        Public Sub ShowEditor()
            If _izgara IsNot Nothing AndAlso _izgara.CurrentCell IsNot Nothing Then _izgara.BeginEdit(True)
        End Sub

        ''' <summary>Closes the editor, dropping what was typed.</summary>
        Public Sub HideEditor()
            _aktifEditor = Nothing
            If _izgara Is Nothing OrElse Not _izgara.IsCurrentCellInEditMode Then Return
            _izgara.CancelEdit()
            _izgara.EndEdit()
        End Sub

        ''' <summary>Closes the editor, keeping what was typed.</summary>
        Public Sub CloseEditor()
            If _izgara IsNot Nothing AndAlso _izgara.IsCurrentCellInEditMode Then _izgara.EndEdit()
        End Sub

#End Region

#Region "Düzen"

        ''' <summary>Writes the columns' captions, places and widths to an XML file.</summary>
        Public Sub SaveLayoutToXml(xmlFile As String)
            ' Only each column's name, field, caption, visibility, visible index and width are
            ' written. RestoreLayoutFromXml reads back only those Column elements. A DevExpress
            ' layout file also holds sorting, filtering, grouping and view options, in its own
            ' layout of elements.
            Dim x As New Xml.XmlDocument
            Dim kok = x.CreateElement("XtraSerializer")
            x.AppendChild(kok)
            Dim ks = x.CreateElement("Columns")
            kok.AppendChild(ks)
            For Each c In Columns
                Dim e = x.CreateElement("Column")
                e.SetAttribute("Name", c.Name)
                e.SetAttribute("FieldName", c.FieldName)
                e.SetAttribute("Caption", c.Caption)
                e.SetAttribute("Visible", If(c.Visible, "true", "false"))
                e.SetAttribute("VisibleIndex", c.VisibleIndex.ToString(Globalization.CultureInfo.InvariantCulture))
                Dim k = IzgaraKolonu(c)
                e.SetAttribute("Width", If(k Is Nothing, c.Width, k.Width).ToString(Globalization.CultureInfo.InvariantCulture))
                ks.AppendChild(e)
            Next
            x.Save(xmlFile)
        End Sub

        ''' <summary>Applies a layout written by SaveLayoutToXml to the columns that are here.</summary>
        Public Sub RestoreLayoutFromXml(xmlFile As String)
            Dim x As New Xml.XmlDocument
            x.Load(xmlFile)
            _kuruluyor = True
            Try
                For Each e As Xml.XmlElement In x.SelectNodes("//Column")
                    Dim c = If(Columns.ColumnByName(e.GetAttribute("Name")), Columns.ColumnByFieldName(e.GetAttribute("FieldName")))
                    If c Is Nothing Then Continue For
                    c.Caption = e.GetAttribute("Caption")
                    Dim w As Integer
                    If Integer.TryParse(e.GetAttribute("Width"), w) Then c.Width = w
                    Dim vi As Integer
                    If Integer.TryParse(e.GetAttribute("VisibleIndex"), vi) Then c.VisibleIndex = If(e.GetAttribute("Visible") = "false", -1, vi)
                Next
            Finally
                _kuruluyor = False
            End Try
            KolonlariKur()
        End Sub

        Public Function GetViewInfo() As ViewInfo.GridViewInfo
            If GridControl Is Nothing Then Return New ViewInfo.GridViewInfo(Rectangle.Empty)
            Return New ViewInfo.GridViewInfo(GridControl.BaslikAlani)
        End Function

#End Region

#Region "Süzme satırı"

        ''' <summary>Shows or hides the filter boxes above the rows; hiding them drops their filter.</summary>
        Private Sub SuzmeSatiriUygula()
            If _izgara Is Nothing Then Return
            If _suzmePanel Is Nothing Then
                If Not OptionsView.ShowAutoFilterRow Then Return
                _suzmePanel = New Panel With {.Dock = DockStyle.Top, .Height = 22}
                GridControl.Controls.Add(_suzmePanel)
                _suzmePanel.SendToBack()
            End If
            _suzmePanel.Visible = OptionsView.ShowAutoFilterRow
            If Not OptionsView.ShowAutoFilterRow AndAlso _suzmeler.Count > 0 Then
                _suzmeler.Clear()
                SuzmeyiUygula()
            End If
            SuzmeKutulariniDiz()
        End Sub

        ''' <summary>Puts one filter box over each visible column, as wide as the column.</summary>
        Private Sub SuzmeKutulariniDiz()
            If _suzmePanel Is Nothing OrElse Not _suzmePanel.Visible Then Return
            _suzmePanel.SuspendLayout()
            For Each c As Control In _suzmePanel.Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            For Each k As DataGridViewColumn In _izgara.Columns
                Dim gc = TryCast(k.Tag, GridColumn)
                If gc Is Nothing OrElse Not k.Visible Then Continue For
                Dim r = _izgara.GetColumnDisplayRectangle(k.Index, False)
                If r.Width <= 0 Then Continue For
                Dim metin As String = Nothing
                _suzmeler.TryGetValue(gc, metin)
                Dim t As New TextBox With {.Bounds = New Rectangle(_izgara.Left + r.X, 0, r.Width, _suzmePanel.Height), .Text = If(metin, ""), .Tag = gc}
                AddHandler t.TextChanged, Sub(s, e)
                                              Dim kutu = DirectCast(s, TextBox)
                                              _suzmeler(DirectCast(kutu.Tag, GridColumn)) = kutu.Text
                                              SuzmeyiUygula()
                                          End Sub
                _suzmePanel.Controls.Add(t)
            Next
            _suzmePanel.ResumeLayout()
        End Sub

        ''' <summary>Keeps the rows whose fields contain what is typed in their filter boxes.</summary>
        Private Sub SuzmeyiUygula()
            Dim dv = TryCast(DataSource, DataView)
            If dv Is Nothing Then Return
            Dim kosullar As New List(Of String)
            For Each p In _suzmeler
                If p.Value = "" OrElse p.Key.FieldName = "" OrElse Not dv.Table.Columns.Contains(p.Key.FieldName) Then Continue For
                Dim aranan As New Text.StringBuilder
                For Each ch In p.Value
                    If "*%[]".Contains(ch) Then aranan.Append("[" & ch & "]") Else If ch = "'"c Then aranan.Append("''") Else aranan.Append(ch)
                Next
                kosullar.Add("CONVERT([" & p.Key.FieldName.Replace("]", "\]") & "], 'System.String') LIKE '%" & aranan.ToString() & "%'")
            Next
            dv.RowFilter = String.Join(" AND ", kosullar)
        End Sub

#End Region

#Region "DataGridView olayları"

        ''' <summary>A point of the DataGridView in the grid control's coordinates.</summary>
        Private Function Kaydir(e As MouseEventArgs) As MouseEventArgs
            Return New MouseEventArgs(e.Button, e.Clicks, e.X + _izgara.Left, e.Y + _izgara.Top, e.Delta)
        End Function

        Private Sub Izgara_CurrentCellChanged(sender As Object, e As EventArgs)
            If _kuruluyor Then Return
            OdakBildir()
        End Sub

        Private Sub Izgara_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs)
            If _rowHeight > 0 Then RowHeight = _rowHeight
            If Not _kuruluyor Then OdakBildir()
        End Sub

        Private Sub Izgara_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
            If _kuruluyor OrElse e.RowIndex < 0 Then Return
            Dim gc = GridKolonu(e.ColumnIndex)
            If gc Is Nothing Then Return
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(e.RowIndex, gc, _izgara(e.ColumnIndex, e.RowIndex).Value))
        End Sub

        Private Sub Izgara_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs)
            If Not _izgara.IsCurrentCellDirty OrElse _izgara.CurrentCell Is Nothing Then Return
            Dim c = _izgara.CurrentCell
            If Not TypeOf c Is DataGridViewCheckBoxCell Then Return
            Dim gc = GridKolonu(c.ColumnIndex)
            If gc IsNot Nothing Then RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(c.RowIndex, gc, c.EditedFormattedValue))
            _izgara.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Private Function DugmeAlani(kolon As Integer, satir As Integer) As Rectangle
            Dim r = _izgara.GetCellDisplayRectangle(kolon, satir, False)
            Return New Rectangle(r.Right - DugmeGen - 1, r.Top + 1, DugmeGen, r.Height - 3)
        End Function

        Private Sub Izgara_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim gc = GridKolonu(e.ColumnIndex)
            Dim r = _izgara.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
            Dim m As New MouseEventArgs(e.Button, e.Clicks, r.X + e.X + _izgara.Left, r.Y + e.Y + _izgara.Top, e.Delta)
            RaiseEvent RowCellClick(Me, New RowCellClickEventArgs(m, e.RowIndex, gc, GetRowCellValue(e.RowIndex, gc)))
            Dim onay = OnayKutusu(gc)
            If onay IsNot Nothing AndAlso e.Button = MouseButtons.Left AndAlso Not SaltOkunur(gc) Then
                Dim yeni = OnayDegeri(If(Isaretli(gc, GetRowCellValue(e.RowIndex, gc)), onay.ValueUnchecked, onay.ValueChecked), VeriTipi(gc))
                RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(e.RowIndex, gc, yeni))
                SetRowCellValue(e.RowIndex, gc, yeni)
            End If
            If e.Button = MouseButtons.Left AndAlso Secim(gc) IsNot Nothing Then SecimAc(e.RowIndex, gc)
            Dim be = If(gc Is Nothing, Nothing, TryCast(gc.ColumnEdit, RepositoryItemButtonEdit))
            If be IsNot Nothing AndAlso e.Button = MouseButtons.Left AndAlso DugmeAlani(e.ColumnIndex, e.RowIndex).Contains(r.X + e.X, r.Y + e.Y) Then
                be.DugmeBas(Me)
            End If
        End Sub

        Private Function CizimFontu(temel As Font, a As AppearanceObject) As Font
            If Not a.FontSet AndAlso a.FontStyleDelta = FontStyle.Regular Then Return Nothing
            Dim f = If(a.FontSet, a.Font, temel)
            If a.FontStyleDelta = FontStyle.Regular Then Return f
            Dim anahtar = Tuple.Create(f, a.FontStyleDelta)
            Dim sonuc As Font = Nothing
            If Not _fontlar.TryGetValue(anahtar, sonuc) Then sonuc = New Font(f, f.Style Or a.FontStyleDelta) : _fontlar(anahtar) = sonuc
            Return sonuc
        End Function

        Private Sub Izgara_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim ed = Secim(GridKolonu(e.ColumnIndex))
            If ed IsNot Nothing Then
                e.Value = SecimMetni(ed, e.Value)
                e.FormattingApplied = True
            End If
            ' A handler of RowCellStyle gets a fresh, empty AppearanceObject, so reading its
            ' colours shows nothing. In DevExpress, e.Appearance already holds the cell's current
            ' appearance, and a handler can read it before changing it.
            Dim a As New AppearanceObject
            RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(e.RowIndex, GridKolonu(e.ColumnIndex), e.Value, a))
            If a.Options.UseBackColor AndAlso Not a.BackColor.IsEmpty Then e.CellStyle.BackColor = a.BackColor
            If a.Options.UseForeColor AndAlso Not a.ForeColor.IsEmpty Then e.CellStyle.ForeColor = a.ForeColor
            Dim f = CizimFontu(If(e.CellStyle.Font, _izgara.Font), a)
            If f IsNot Nothing Then e.CellStyle.Font = f
        End Sub

        ''' <summary>Draws the button of a button-editor or drop-down column at the right of its cells, and the check boxes of a check editor on a number field.</summary>
        Private Sub Izgara_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim gc = GridKolonu(e.ColumnIndex)
            If OnayKutusu(gc) IsNot Nothing Then
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
                Dim boyut = CheckBoxRenderer.GetGlyphSize(e.Graphics, VisualStyles.CheckBoxState.UncheckedNormal)
                Dim yer As New Point(e.CellBounds.X + (e.CellBounds.Width - boyut.Width) \ 2, e.CellBounds.Y + (e.CellBounds.Height - boyut.Height) \ 2)
                CheckBoxRenderer.DrawCheckBox(e.Graphics, yer, If(Isaretli(gc, e.Value), VisualStyles.CheckBoxState.CheckedNormal, VisualStyles.CheckBoxState.UncheckedNormal))
                e.Handled = True
                Return
            End If
            Dim be = If(gc Is Nothing, Nothing, TryCast(gc.ColumnEdit, RepositoryItemButtonEdit))
            If be Is Nothing AndAlso Secim(gc) Is Nothing Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Dim r As New Rectangle(e.CellBounds.Right - DugmeGen - 1, e.CellBounds.Top + 1, DugmeGen, e.CellBounds.Height - 3)
            ButtonRenderer.DrawButton(e.Graphics, r, VisualStyles.PushButtonState.Normal)
            Dim yazi = If(be Is Nothing, "▼", If(be.Buttons.Count > 0, be.Buttons(0).Yazi, "..."))
            TextRenderer.DrawText(e.Graphics, yazi, _izgara.Font, r, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            e.Handled = True
        End Sub

        ''' <summary>A numeric editor column takes only numbers.</summary>
        Private Sub Izgara_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs)
            If e.RowIndex < 0 OrElse Not _izgara.IsCurrentCellInEditMode Then Return
            Dim gc = GridKolonu(e.ColumnIndex)
            If gc Is Nothing OrElse Not TypeOf gc.ColumnEdit Is RepositoryItemCalcEdit Then Return
            Dim s = Convert.ToString(e.FormattedValue).Trim()
            Dim d As Double
            If s <> "" AndAlso Not Double.TryParse(s, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then e.Cancel = True
        End Sub

        ''' <summary>A value the field cannot hold keeps the editor open instead of showing the DataGridView's dialog.</summary>
        Private Sub Izgara_DataError(sender As Object, e As DataGridViewDataErrorEventArgs)
            ' A value the field cannot take is dropped silently and the editor stays open. In
            ' DevExpress, the default handling of an invalid value shows an error message to the
            ' user.
            e.ThrowException = False
            e.Cancel = True
        End Sub

        Private Sub Izgara_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
            If _editor IsNot Nothing Then
                RemoveHandler _editor.KeyDown, AddressOf Editor_KeyDown
                RemoveHandler _editor.KeyPress, AddressOf Editor_KeyPress
                RemoveHandler _editor.TextChanged, AddressOf Editor_TextChanged
            End If
            _editor = e.Control
            AddHandler _editor.KeyDown, AddressOf Editor_KeyDown
            AddHandler _editor.KeyPress, AddressOf Editor_KeyPress
            AddHandler _editor.TextChanged, AddressOf Editor_TextChanged
            RaiseEvent ShownEditor(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Typing in a cell editor raises CellValueChanging with the text so far.</summary>
        Private Sub Editor_TextChanged(sender As Object, e As EventArgs)
            If _izgara Is Nothing OrElse Not _izgara.IsCurrentCellInEditMode OrElse _izgara.CurrentCell Is Nothing Then Return
            Dim gc = EditorKolonu()
            If gc IsNot Nothing Then RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(_izgara.CurrentCell.RowIndex, gc, DirectCast(sender, Control).Text))
        End Sub

        Private Function EditorKolonu() As GridColumn
            If _izgara Is Nothing OrElse _izgara.CurrentCell Is Nothing Then Return Nothing
            Return GridKolonu(_izgara.CurrentCell.ColumnIndex)
        End Function

        ''' <summary>Keys typed in a cell editor go to its column's repository item; F4 presses a button editor's button.</summary>
        Private Sub Editor_KeyDown(sender As Object, e As KeyEventArgs)
            Dim gc = EditorKolonu()
            If gc Is Nothing OrElse gc.ColumnEdit Is Nothing Then Return
            gc.ColumnEdit.TusBasildi(sender, e)
            If Not e.Handled AndAlso (e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down)) AndAlso TypeOf gc.ColumnEdit Is RepositoryItemButtonEdit Then
                DirectCast(gc.ColumnEdit, RepositoryItemButtonEdit).DugmeBas(Me)
                e.Handled = True
            End If
        End Sub

        Private Sub Editor_KeyPress(sender As Object, e As KeyPressEventArgs)
            Dim gc = EditorKolonu()
            If gc IsNot Nothing AndAlso gc.ColumnEdit IsNot Nothing Then gc.ColumnEdit.TusYazildi(sender, e)
        End Sub

        Private Sub Izgara_KeyDown(sender As Object, e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
            If e.Handled OrElse Not (e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down)) Then Return
            Dim gc = EditorKolonu()
            If Secim(gc) IsNot Nothing Then
                SecimAc(_izgara.CurrentCell.RowIndex, gc)
                e.Handled = True
                Return
            End If
            If gc IsNot Nothing AndAlso TypeOf gc.ColumnEdit Is RepositoryItemButtonEdit Then
                DirectCast(gc.ColumnEdit, RepositoryItemButtonEdit).DugmeBas(Me)
                e.Handled = True
            End If
        End Sub

        Private Sub Izgara_KeyPress(sender As Object, e As KeyPressEventArgs)
            RaiseEvent KeyPress(Me, e)
        End Sub

        Private Sub Izgara_MouseDown(sender As Object, e As MouseEventArgs)
            RaiseEvent MouseDown(Me, Kaydir(e))
        End Sub

        Private Sub Izgara_Click(sender As Object, e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Private Sub Izgara_DoubleClick(sender As Object, e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        Private Sub Izgara_Scroll(sender As Object, e As ScrollEventArgs)
            If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then
                RaiseEvent TopRowChanged(Me, EventArgs.Empty)
            Else
                SuzmeKutulariniDiz()
                RaiseEvent LeftCoordChanged(Me, EventArgs.Empty)
            End If
        End Sub

        ''' <summary>A column dragged to another place: the columns' VisibleIndex follow the screen order.</summary>
        Private Sub Izgara_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs)
            If _kuruluyor Then Return
            _kuruluyor = True
            Try
                Dim sira = _izgara.Columns.Cast(Of DataGridViewColumn)().Where(Function(k) k.Visible).OrderBy(Function(k) k.DisplayIndex).ToList()
                For i = 0 To sira.Count - 1
                    Dim gc = TryCast(sira(i).Tag, GridColumn)
                    If gc IsNot Nothing Then gc.VisibleIndex = i
                Next
            Finally
                _kuruluyor = False
            End Try
            SuzmeKutulariniDiz()
            RaiseEvent ColumnPositionChanged(GridKolonu(e.Column.Index), EventArgs.Empty)
        End Sub

        Private Sub Izgara_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
            If _kuruluyor Then Return
            Dim gc = TryCast(e.Column.Tag, GridColumn)
            If gc Is Nothing Then Return
            _kuruluyor = True
            Try
                gc.Width = e.Column.Width
            Finally
                _kuruluyor = False
            End Try
            SuzmeKutulariniDiz()
        End Sub

#End Region

    End Class

End Namespace
