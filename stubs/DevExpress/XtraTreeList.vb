' Stand-in for DevExpress XtraTreeList (no registry serves it): the tree list as the project uses it, a list of rows with columns, on a Windows Forms ListView in Details view; printing goes through a PrintDocument.

Imports System.Drawing.Printing
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace DevExpress.XtraTreeList

    Public Enum LineStyle
        None
        Solid
    End Enum

    Public Enum ShowButtonModeEnum
        ShowAlways
        ShowForFocusedCell
    End Enum

    Public Enum ScrollVisibility
        Auto
        Always
    End Enum

    Public Class TreeListAppearanceCollection
        ''' <summary>
        ''' None of these appearances is applied to the rows or headers here, unlike DevExpress,
        ''' where they set how each part is drawn.
        ''' </summary>
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupButton As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property TreeLine As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    Public Class TreeListOptionsBehavior
        ''' <summary>
        ''' Only kept: cells here are never edited in place whatever it holds, while DevExpress
        ''' opens a cell editor when it is True.
        ''' </summary>
        Public Property Editable As Boolean = True
    End Class

    Public Class TreeListOptionsSelection
        Private ReadOnly mOwner As TreeList

        Friend Sub New(ByVal owner As TreeList)
            mOwner = owner
        End Sub

        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property UseIndicatorForSelection As Boolean

        Public Property MultiSelect As Boolean
            Get
                Return mOwner.MultiSelect
            End Get
            Set(ByVal value As Boolean)
                mOwner.MultiSelect = value
            End Set
        End Property
    End Class

    Public Class TreeListOptionsView
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowRoot As Boolean = True
    End Class

    ''' <summary>The selected rows, in list order.</summary>
    Public Class TreeListMultiSelection
        Private ReadOnly mOwner As TreeList

        Friend Sub New(ByVal owner As TreeList)
            mOwner = owner
        End Sub

        Private Function SelectedNodes() As List(Of TreeListNode)
            Dim nodes As New List(Of TreeListNode)
            For Each row As ListViewItem In mOwner.Items
                If row.Selected Then nodes.Add(CType(row.Tag, TreeListNode))
            Next
            Return nodes
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return SelectedNodes().Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TreeListNode
            Get
                Return SelectedNodes()(index)
            End Get
        End Property

        Public Sub Clear()
            For Each node As TreeListNode In SelectedNodes()
                node.ListItem.Selected = False
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Rows (nodes) with one value per column, shown as ListView rows. Nodes are not nested: the
    ''' project appends every node at the top level. The row's picture is its StateImageIndex from
    ''' StateImageList when that is set, else its ImageIndex from SelectImageList.
    ''' </summary>
    Public Class TreeList
        Inherits ListView
        Implements ISupportInitialize

        Private mPrintRow As Integer

        Public Sub New()
            View = System.Windows.Forms.View.Details
            FullRowSelect = True
            HideSelection = False
            MultiSelect = False
            _Nodes = New TreeListNodes(Me)
            _Selection = New TreeListMultiSelection(Me)
            _OptionsSelection = New TreeListOptionsSelection(Me)
        End Sub

        Public ReadOnly Property Nodes As TreeListNodes
        Public ReadOnly Property Selection As TreeListMultiSelection
        Public ReadOnly Property OptionsSelection As TreeListOptionsSelection
        Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        Public ReadOnly Property Appearance As New TreeListAppearanceCollection
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property SelectImageList As Object
        Public Property StateImageList As Object
        Public Property ShowButtonMode As ShowButtonModeEnum
        Public Property TreeLineStyle As LineStyle
        Public Property VertScrollVisibility As ScrollVisibility
        Public Property TreeLevelWidth As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Images reach the rows only here, so an image list assigned after EndInit is not
            ' shown; DevExpress uses SelectImageList and StateImageList whenever they are set.
            SmallImageList = ImageCollection.ToImageList(If(StateImageList, SelectImageList))
        End Sub

        ''' <summary>Adds a row with the values in column order; parentNode is Nothing in the project (a top-level row).</summary>
        Public Function AppendNode(ByVal nodeData As Object, ByVal parentNode As TreeListNode) As TreeListNode
            ' parentNode is not read: every node becomes a top-level row, while DevExpress adds it
            ' as a child when a parent is given.
            Dim node As New TreeListNode(Me, CType(nodeData, Object()))
            Items.Add(node.ListItem)
            Return node
        End Function

        Public Function AppendNode(ByVal nodeData As Object, ByVal parentNodeId As Integer, ByVal imageIndex As Integer, ByVal selectImageIndex As Integer, ByVal stateImageIndex As Integer) As TreeListNode
            ' parentNodeId is ignored here, while DevExpress nests the node under the node with
            ' that Id (a root node for -1).
            Dim node As TreeListNode = AppendNode(nodeData, CType(Nothing, TreeListNode))
            node.ImageIndex = imageIndex
            node.SelectImageIndex = selectImageIndex
            node.StateImageIndex = stateImageIndex
            Return node
        End Function

        Public Sub BeginUnboundLoad()
            BeginUpdate()
        End Sub

        Public Sub EndUnboundLoad()
            EndUpdate()
        End Sub

        ''' <summary>The column's position: a TreeListColumn, a FieldName or an index; -1 when there is no such column.</summary>
        Friend Function ColumnIndex(ByVal column As Object) As Integer
            If TypeOf column Is TreeListColumn Then Return CType(column, TreeListColumn).Index
            If TypeOf column Is String Then
                For i As Integer = 0 To Columns.Count - 1
                    Dim col As TreeListColumn = TryCast(Columns(i), TreeListColumn)
                    If col IsNot Nothing AndAlso String.Equals(col.FieldName, CStr(column), StringComparison.OrdinalIgnoreCase) Then Return i
                Next
                Return -1
            End If
            Return CInt(column)
        End Function

#Region "Printing"
        Public ReadOnly Property IsPrintingAvailable As Boolean
            Get
                ' Always True here; DevExpress returns whether its printing library is available.
                Return True
            End Get
        End Property

        ''' <summary>Prints the rows on the default printer.</summary>
        Public Sub Print()
            Using document As PrintDocument = CreatePrintDocument()
                document.Print()
            End Using
        End Sub

        Public Sub ShowPrintPreview()
            Using document As PrintDocument = CreatePrintDocument(), dialog As New PrintPreviewDialog
                dialog.Document = document
                dialog.ShowDialog()
            End Using
        End Sub

        Private Function CreatePrintDocument() As PrintDocument
            Dim document As New PrintDocument
            AddHandler document.BeginPrint, Sub(sender As Object, e As PrintEventArgs) mPrintRow = 0
            AddHandler document.PrintPage, AddressOf PrintPage
            Return document
        End Function

        ''' <summary>The column captions, then as many rows as fit; the columns share the page width as they share the list's width.</summary>
        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim bounds As Rectangle = e.MarginBounds
            Dim totalWidth As Integer = 0
            For Each col As ColumnHeader In Columns
                totalWidth += Math.Max(col.Width, 1)
            Next
            Dim lefts As New List(Of Single)
            Dim x As Single = bounds.Left
            For Each col As ColumnHeader In Columns
                lefts.Add(x)
                x += CSng(bounds.Width * Math.Max(col.Width, 1) / Math.Max(totalWidth, 1))
            Next
            lefts.Add(bounds.Right)
            ' NoClip: Mono's printer pages clip away text drawn in a box; the trimming keeps each cell in its column.
            Using headerFont As New Font(Font, FontStyle.Bold), cell As New StringFormat(StringFormatFlags.NoClip) With {.Trimming = StringTrimming.EllipsisCharacter}
                Dim lineHeight As Single = headerFont.GetHeight(e.Graphics) + 2
                Dim y As Single = bounds.Top
                For i As Integer = 0 To Columns.Count - 1
                    e.Graphics.DrawString(Columns(i).Text, headerFont, Brushes.Black, New RectangleF(lefts(i), y, lefts(i + 1) - lefts(i), lineHeight), cell)
                Next
                y += lineHeight
                e.Graphics.DrawLine(Pens.Black, bounds.Left, y, bounds.Right, y)
                y += 2
                Do While mPrintRow < Items.Count AndAlso y + lineHeight <= bounds.Bottom
                    Dim row As ListViewItem = Items(mPrintRow)
                    For i As Integer = 0 To Math.Min(Columns.Count, row.SubItems.Count) - 1
                        e.Graphics.DrawString(row.SubItems(i).Text, Font, Brushes.Black, New RectangleF(lefts(i), y, lefts(i + 1) - lefts(i), lineHeight), cell)
                    Next
                    y += lineHeight
                    mPrintRow += 1
                Loop
            End Using
            e.HasMorePages = mPrintRow < Items.Count
        End Sub
#End Region
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Columns

    Public Class TreeListOptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowMove As Boolean = True
        Public Property AllowSort As Boolean = True
    End Class

    ''' <summary>A ListView column; FieldName names its values in the nodes.</summary>
    Public Class TreeListColumn
        Inherits ColumnHeader

        Public Property FieldName As String = ""
        Public Property MinWidth As Integer
        ''' <summary>
        ''' Visible and VisibleIndex are only kept: every column is shown whatever they hold, while
        ''' DevExpress hides a column whose Visible is False.
        ''' </summary>
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public ReadOnly Property OptionsColumn As New TreeListOptionsColumn

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Nodes

    ''' <summary>A row: its values by column (node(column) = value) and its pictures.</summary>
    Public Class TreeListNode
        Private ReadOnly mOwner As TreeList
        Private ReadOnly mValues As Object()
        Private mImageIndex As Integer = -1
        Private mStateImageIndex As Integer = -1

        Friend ReadOnly ListItem As ListViewItem

        Friend Sub New(ByVal owner As TreeList, ByVal values As Object())
            mOwner = owner
            ReDim mValues(Math.Max(Math.Max(owner.Columns.Count, values.Length), 1) - 1)
            Array.Copy(values, mValues, values.Length)
            ListItem = New ListViewItem(Convert.ToString(mValues(0))) With {.Tag = Me}
            For i As Integer = 1 To mValues.Length - 1
                ListItem.SubItems.Add(Convert.ToString(mValues(i)))
            Next
        End Sub

        Default Public Property Item(ByVal column As Object) As Object
            Get
                Dim i As Integer = mOwner.ColumnIndex(column)
                If i < 0 OrElse i >= mValues.Length Then Return Nothing
                Return mValues(i)
            End Get
            Set(ByVal value As Object)
                Dim i As Integer = mOwner.ColumnIndex(column)
                If i < 0 OrElse i >= mValues.Length Then Return
                mValues(i) = value
                ListItem.SubItems(i).Text = Convert.ToString(value)
            End Set
        End Property

        Public Function GetDisplayText(ByVal column As Object) As String
            Return Convert.ToString(Item(column))
        End Function

        ''' <summary>
        ''' Stored only: the row's picture never changes when it is focused, while DevExpress shows
        ''' this image from SelectImageList for the focused node.
        ''' </summary>
        Public Property SelectImageIndex As Integer = -1

        Public Property ImageIndex As Integer
            Get
                Return mImageIndex
            End Get
            Set(ByVal value As Integer)
                mImageIndex = value
                ShowImage()
            End Set
        End Property

        Public Property StateImageIndex As Integer
            Get
                Return mStateImageIndex
            End Get
            Set(ByVal value As Integer)
                mStateImageIndex = value
                ShowImage()
            End Set
        End Property

        Private Sub ShowImage()
            ' One picture per row here, either the state image or ImageIndex; DevExpress draws a
            ' state image and a select image side by side.
            ListItem.ImageIndex = If(mOwner.StateImageList IsNot Nothing, mStateImageIndex, mImageIndex)
        End Sub
    End Class

    Public Class TreeListNodes
        Private ReadOnly mOwner As TreeList

        Friend Sub New(ByVal owner As TreeList)
            mOwner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mOwner.Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TreeListNode
            Get
                Return CType(mOwner.Items(index).Tag, TreeListNode)
            End Get
        End Property

        Public Sub Clear()
            mOwner.Items.Clear()
        End Sub

        Public Sub Remove(ByVal node As TreeListNode)
            mOwner.Items.Remove(node.ListItem)
        End Sub
    End Class

End Namespace
