' Stand-in for the application framework's Windows Forms controls (MicroFour.StrataFrame.UI), which
' no registry serves: the form and controls that Form1 is built from, as plain Windows Forms
' controls with the properties that its designer code sets.
Imports MicroFour.StrataFrame.Business

Namespace UI

    Public Enum PopulateOnLoadOptions
        None
    End Enum

    Public Enum ListViewColumnPopulationType
        FormattedString
    End Enum

    ''' <summary>Which business object fills a list, how, and which of its fields it shows.</summary>
    Public Class ListViewPopulationSettings
        Public Property BusinessObjectType As String
        ''' <summary>"method;parameter type,parameter type"</summary>
        Public Property MethodToExecute As String
        Public ReadOnly Property DisplayFieldNames As New List(Of String)
        Public ReadOnly Property FormatColumns As New List(Of ListViewPopulationColumn)
        Public Property FormatString As String
        Public Property DropDownFormatString As String
        Public Property ValueMember As String
    End Class

    Public Class ListViewPopulationColumn
        Public Property FormatString As String
        Public Property PopulationType As ListViewColumnPopulationType
    End Class

End Namespace

Namespace UI.Windows.Forms

    Public Class StandardForm
        Inherits Global.System.Windows.Forms.Form
        Public Property PrimaryBusinessObject As BusinessLayer
    End Class

    ''' <summary>A header that shows a title, a line of detail and an image.</summary>
    Public Class GradientFormHeader
        Inherits Global.System.Windows.Forms.Control

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            DoubleBuffered = True
        End Sub

        Public Property Title As String
        Public Property DetailText As String
        Public Property HeaderImage As Image
        Public Property ParentContainer As Global.System.Windows.Forms.ContainerControl
        Public Property PropertyToLocalize As String

        Protected Overrides Sub OnPaint(ByVal e As Global.System.Windows.Forms.PaintEventArgs)
            Using background As New Drawing2D.LinearGradientBrush(ClientRectangle, Color.White, SystemColors.ControlDark, 0.0F)
                e.Graphics.FillRectangle(background, ClientRectangle)
            End Using
            If HeaderImage IsNot Nothing Then e.Graphics.DrawImage(HeaderImage, 8, 8)
            Using titleFont As New Font(Font.FontFamily, 12.0F, FontStyle.Bold)
                e.Graphics.DrawString(Title, titleFont, Brushes.Black, 32, 6)
            End Using
            e.Graphics.DrawString(DetailText, Font, Brushes.Black, 34, 32)
        End Sub
    End Class

    Public Class ThemedToolStrip
        Inherits Global.System.Windows.Forms.ToolStrip

        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    Public Class ThemedSplitContainer
        Inherits Global.System.Windows.Forms.SplitContainer
    End Class

    Public Class CheckedTreeView
        Inherits Global.System.Windows.Forms.TreeView
    End Class

    Public Class PanelManagerPage
        Inherits Global.System.Windows.Forms.Panel
    End Class

    ''' <summary>Shows one of its pages at a time, the first one at the start.</summary>
    Public Class PanelManager
        Inherits Global.System.Windows.Forms.Panel
        Implements ISupportInitialize

        Public ReadOnly Property PageCollection As New List(Of PanelManagerPage)
        Public Property ParentContainer As Global.System.Windows.Forms.ContainerControl
        Public Property ShowPageNumbersInDesigner As Boolean
        Public ReadOnly Property CurrentPage As PanelManagerPage

        Public Sub SetActivePage(ByVal page As PanelManagerPage)
            For Each candidate As PanelManagerPage In PageCollection
                candidate.Visible = candidate Is page
            Next
            _CurrentPage = page
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If PageCollection.Count > 0 Then SetActivePage(PageCollection(0))
        End Sub
    End Class

    Public Class ListView
        Inherits Global.System.Windows.Forms.ListView

        Public Property ParentContainer As Global.System.Windows.Forms.ContainerControl
        Public Property PopulateOnFormLoad As UI.PopulateOnLoadOptions
        Public Property PopulationDataSourceSettings As UI.ListViewPopulationSettings

        ''' <summary>
        ''' Fills the list from a new business object of the settings' type, after calling its
        ''' MethodToExecute with these arguments: one item a row, its text and sub-items from the
        ''' format columns over the display fields, its Tag the ValueMember field.
        ''' </summary>
        Public Sub Requery(ByVal ParamArray arguments() As Object)
            Dim settings As UI.ListViewPopulationSettings = PopulationDataSourceSettings
            Dim method() As String = settings.MethodToExecute.Split(";"c)
            Items.Clear()
            Using source As BusinessLayerBase = CType(Activator.CreateInstance(FindType(settings.BusinessObjectType)), BusinessLayerBase)
                source.GetType().GetMethod(method(0), method(1).Split(","c).Select(AddressOf FindType).ToArray()).Invoke(source, arguments)
                For index As Integer = 0 To source.CurrentDataTable.Rows.Count - 1
                    source.CurrentRowIndex = index
                    Dim values() As Object = settings.DisplayFieldNames.Select(AddressOf source.GetFieldValue).ToArray()
                    Dim item As New Global.System.Windows.Forms.ListViewItem(String.Format(settings.FormatColumns(0).FormatString, values))
                    For Each column As UI.ListViewPopulationColumn In settings.FormatColumns.Skip(1)
                        item.SubItems.Add(String.Format(column.FormatString, values))
                    Next
                    item.Tag = source.GetFieldValue(settings.ValueMember)
                    Items.Add(item)
                Next
            End Using
        End Sub

        Private Shared Function FindType(ByVal name As String) As Type
            Return AppDomain.CurrentDomain.GetAssemblies().Select(Function(assembly) assembly.GetType(name)).First(Function(found) found IsNot Nothing)
        End Function
    End Class

    Public Class CheckBox
        Inherits Global.System.Windows.Forms.CheckBox
        Public Property ParentContainer As Global.System.Windows.Forms.ContainerControl
        Public Property BusinessObject As BusinessLayer
        Public Property BusinessObjectEvaluated As Boolean
    End Class

    Public Class Label
        Inherits Global.System.Windows.Forms.Label
        Public Property ParentContainer As Global.System.Windows.Forms.ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean
    End Class

    Public Class Textbox
        Inherits Global.System.Windows.Forms.TextBox
        Public Property BindingEditable As Boolean
        Public Property BusinessObjectEvaluated As Boolean
    End Class

    Public Class GroupBox
        Inherits Global.System.Windows.Forms.GroupBox
        Public Property ParentContainer As Global.System.Windows.Forms.ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean
    End Class

    Public Class LinkLabel
        Inherits Global.System.Windows.Forms.LinkLabel
        Public Property ParentContainer As Global.System.Windows.Forms.ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean
    End Class

End Namespace
