Imports BusinessObjectGenerator

''' <summary>Check All, Uncheck All and Toggle Selected, through Form1 without a host.</summary>
Public Class CheckCommandsTests

    ''' <summary>
    ''' Renders each item's check state as one character in list order, x for checked and - for
    ''' unchecked, so three items with only the middle one checked read "-x-".
    ''' </summary>
    Private Shared Function Checked(ByVal list As ListView) As String
        Return String.Concat(list.Items.Cast(Of ListViewItem)().Select(Function(item) If(item.Checked, "x", "-")))
    End Function

    <Fact>
    Public Sub CheckCommandsActOnTheVisiblePagesListAlone()
        Using form As New Form1(Nothing, Nothing)
            ' Both lists get the same three items A, B and C, so each assertion can show that a
            ' command changed one list and left the other alone.
            For Each list As ListView In {form.ListView1, form.ListView_Views}
                list.Items.AddRange({New ListViewItem("A"), New ListViewItem("B"), New ListViewItem("C")})
                Dim selectable As IntPtr = list.Handle ' Mono keeps a selection only once the list has a window
            Next

            ' Page 2 shows ListView1. Check All turns it to "xxx", and toggling the selected items
            ' 0 and 2 flips them to "-x-". Neither Check All nor Uncheck All touches
            ' ListView_Views.
            form.PanelManager1.SetActivePage(form.PanelManagerPage2)
            form.ToolStripButton2.PerformClick()
            Assert.Equal("xxx", Checked(form.ListView1))
            form.ListView1.Items(0).Selected = True
            form.ListView1.Items(2).Selected = True
            form.MenuItemToggleSelected.PerformClick()
            Assert.Equal("-x-", Checked(form.ListView1))
            form.MenuItemUnCheckAll.PerformClick()
            Assert.Equal("---", Checked(form.ListView1))
            Assert.Equal("---", Checked(form.ListView_Views))

            ' On page 3 the same commands act on ListView_Views instead. After Check All, toggling
            ' the selected middle item gives "x-x".
            form.PanelManager1.SetActivePage(form.PanelManagerPage3)
            form.MenuItemCheckAll.PerformClick()
            form.ListView_Views.Items(1).Selected = True
            form.ToolStripButton4.PerformClick()
            Assert.Equal("x-x", Checked(form.ListView_Views))
            form.ToolStripButton3.PerformClick()
            Assert.Equal("---", Checked(form.ListView_Views))

            ' Page 1 shows neither list, so the same button leaves both lists unchecked.
            form.PanelManager1.SetActivePage(form.PanelManagerPage1)
            form.ToolStripButton2.PerformClick()
            Assert.Equal("---", Checked(form.ListView1))
            Assert.Equal("---", Checked(form.ListView_Views))
        End Using
    End Sub

End Class
