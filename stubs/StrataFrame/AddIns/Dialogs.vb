' Stand-ins for the framework's add-in dialogs (MicroFour.StrataFrame.AddIns), which no registry
' serves: plain dialogs that tie a Visual Studio project to a business-object mapper project, edit a
' mapper project, and stand in for the mapper itself, which generates no code here.
Imports EnvDTE
Imports EnvDTE80

Namespace AddIns

    Friend Module DialogLayout

        ''' <summary>Stacks the controls from top to bottom in the dialog, which sizes itself to them.</summary>
        Friend Sub Stack(ByVal dialog As Form, ByVal ParamArray controls() As Control)
            Dim panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Dock = DockStyle.Fill, .Padding = New Padding(8)}
            panel.Controls.AddRange(controls)
            dialog.Controls.Add(panel)
            dialog.AutoSize = True
            dialog.AutoSizeMode = AutoSizeMode.GrowAndShrink
            dialog.FormBorderStyle = FormBorderStyle.FixedDialog
            dialog.StartPosition = FormStartPosition.CenterParent
        End Sub

        Friend Function Caption(ByVal text As String) As Label
            Return New Label With {.Text = text, .AutoSize = True}
        End Function

        ''' <summary>The OK button beside a Cancel button that closes the dialog unchanged.</summary>
        Friend Function OkCancel(ByVal dialog As Form, ByVal ok As Button) As Control
            Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
            dialog.AcceptButton = ok
            dialog.CancelButton = cancel
            Dim buttons As New FlowLayoutPanel With {.AutoSize = True}
            buttons.Controls.AddRange(New Control() {ok, cancel})
            Return buttons
        End Function

    End Module

    ''' <summary>Ties a Visual Studio project, on this computer, to an existing or a new mapper project.</summary>
    Public Class PartialClassBuilderProjectPicker
        Inherits Form

        Private ReadOnly _projectFullName As String
        Private ReadOnly _projects As New DTEprojectsBO()
        Friend ReadOnly ProjectList As New ListBox With {.Width = 420, .Height = 120}
        Friend ReadOnly NewProjectOption As New RadioButton With {.Text = "A new mapper project", .AutoSize = True}
        Friend ReadOnly ProjectName As New TextBox With {.Width = 420}
        Friend ReadOnly ConnectionString As New TextBox With {.Width = 420}
        Friend ReadOnly OkButton As New Button With {.Text = "OK"}

        Public Sub New(ByVal projectFullName As String, ByVal projectPK As Integer)
            _projectFullName = projectFullName
            Text = "Configure Project"
            _projects.FillFromTable(Function(project) True)
            For Each project As DataRow In _projects.CurrentDataTable.Rows
                ProjectList.Items.Add(project("proj_name"))
                If CInt(project("proj_pk")) = projectPK Then ProjectList.SelectedIndex = ProjectList.Items.Count - 1
            Next
            AddHandler OkButton.Click, AddressOf TieProject
            Stack(Me, Caption("Tie " & projectFullName & " on " & Environment.MachineName & " to"),
                New RadioButton With {.Text = "This mapper project", .AutoSize = True, .Checked = True}, ProjectList, NewProjectOption,
                Caption("Name"), ProjectName, Caption("Connection string (Data Source=<folder>;Initial Catalog=<database>)"), ConnectionString,
                OkCancel(Me, OkButton))
        End Sub

        Private Sub TieProject(ByVal sender As Object, ByVal e As EventArgs)
            If NewProjectOption.Checked Then
                _projects.NewRow()
                _projects.proj_name = ProjectName.Text
                _projects.proj_connectionstring = ConnectionString.Text
                _projects.Save()
            ElseIf ProjectList.SelectedIndex >= 0 Then
                _projects.CurrentRowIndex = ProjectList.SelectedIndex
            Else
                Return
            End If
            Dim ties As New DTEproject_computer_tieBO()
            ties.GetProjectsForComputer(Environment.MachineName)
            Dim tie As DataRow = ties.TieOf(_projectFullName)
            If tie Is Nothing Then
                ties.NewRow()
                ties.CurrentRow("tie_projectfullname") = _projectFullName
                ties.CurrentRow("tie_computername") = Environment.MachineName
            Else
                ties.CurrentRowIndex = ties.CurrentDataTable.Rows.IndexOf(tie)
            End If
            ties.CurrentRow("tie_proj_pk") = _projects.proj_pk
            ties.Save()
            DialogResult = DialogResult.OK
        End Sub

    End Class

    ''' <summary>Edits a mapper project's name and connection string; OK saves them.</summary>
    Public Class PartialClassBuilderProjectDialog
        Inherits Form

        Private ReadOnly _projects As New DTEprojectsBO()
        Friend ReadOnly ProjectName As New TextBox With {.Width = 420}
        Friend ReadOnly ConnectionString As New TextBox With {.Width = 420}
        Friend ReadOnly OkButton As New Button With {.Text = "OK"}

        Public Sub New(ByVal projectPK As Integer)
            Text = "Project Properties"
            _projects.FillFromTable(Function(project) CInt(project("proj_pk")) = projectPK)
            ProjectName.Text = _projects.proj_name
            ConnectionString.Text = _projects.proj_connectionstring
            AddHandler OkButton.Click, AddressOf SaveProject
            Stack(Me, Caption("Name"), ProjectName, Caption("Connection string"), ConnectionString, OkCancel(Me, OkButton))
        End Sub

        Private Sub SaveProject(ByVal sender As Object, ByVal e As EventArgs)
            _projects.proj_name = ProjectName.Text
            _projects.proj_connectionstring = ConnectionString.Text
            _projects.Save()
            DialogResult = DialogResult.OK
        End Sub

    End Class

    ''' <summary>
    ''' The business-object mapper: lists the items recorded for the mapper projects that the open
    ''' solution's projects are tied to on this computer. It generates no code.
    ''' </summary>
    Public Class PartialClassBuilderDialog
        Inherits Form

        Friend ReadOnly RecordedItems As New ListView With {.View = View.Details, .Width = 560, .Height = 240}

        Public Sub New(ByVal application As DTE2, ByVal addInInstance As AddIn)
            Text = "Business Object Mapper"
            RecordedItems.Columns.Add("Class", 180)
            RecordedItems.Columns.Add("Table", 160)
            RecordedItems.Columns.Add("File", 200)
            Dim ties As New DTEproject_computer_tieBO()
            ties.GetProjectsForComputer(Environment.MachineName)
            Dim tied As New List(Of Integer)
            For Each project As Project In application.Solution.Projects
                tied.Add(ties.GetProjectPKByName(project.FullName))
            Next
            Dim items As New DTEproject_itemsBO()
            items.FillFromTable(Function(item) tied.Contains(CInt(item("pitem_proj_pk"))))
            For Each item As DataRow In items.CurrentDataTable.Rows
                RecordedItems.Items.Add(New ListViewItem(New String() {CStr(item("pitem_classname")), CStr(item("pitem_tablename")), CStr(item("pitem_filename"))}))
            Next
            Stack(Me, Caption("Recorded business objects"), RecordedItems, New Button With {.Text = "Close", .DialogResult = DialogResult.Cancel})
        End Sub

    End Class

End Namespace
