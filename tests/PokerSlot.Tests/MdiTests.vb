Imports System.Reflection
Imports Poker_Slot

''' <summary>
''' Drives the MDI shell through its menu items and toolbar buttons, then checks the child windows,
''' file dialogs and bars that result. Each test goes through Shell, which runs a shown MDIParent1
''' inside Ui.Run and disposes it when the test lambda returns, so no test sees another's windows.
''' Titles reads the open children's captions in MdiChildren order, and the window tests compare
''' those sequences. File dialogs are answered by the actions handed to Dialogs; here each action
''' records the dialog's settings and presses Cancel.
''' </summary>
Public Class MdiTests
    ''' <summary>
    ''' Runs the shell as the program makes it, shown.
    ''' </summary>
    Private Shared Sub Shell(ByVal test As Action(Of MDIParent1))
        Ui.Run(Sub()
                   Using parent As New MDIParent1()
                       parent.Show()
                       test(parent)
                   End Using
               End Sub)
    End Sub

    Private Shared Function Titles(ByVal parent As MDIParent1) As String()
        Return parent.MdiChildren.Select(Function(child) child.Text).ToArray()
    End Function

    <Fact>
    Public Sub NewOpensNumberedChildWindows()
        Shell(Sub(parent)
                  ' Three entry points (File New, the New toolbar button and Window New Window)
                  ' each create a child, and the children are numbered 1, 2 and 3 in the order
                  ' they open.
                  parent.NewToolStripMenuItem.PerformClick()
                  parent.NewToolStripButton.PerformClick()
                  parent.NewWindowToolStripMenuItem.PerformClick()
                  Assert.Equal({"Window 1", "Window 2", "Window 3"}, Titles(parent))
                  ' Closing Window 3 and opening another gives Window 4, not 3 again. The number
                  ' keeps counting rather than following how many children are open.
                  parent.MdiChildren.Last().Close()
                  parent.NewToolStripMenuItem.PerformClick()
                  Assert.Equal({"Window 1", "Window 2", "Window 4"}, Titles(parent))
              End Sub)
    End Sub

    <Fact>
    Public Sub OpenAndSaveAsAskOnMyDocumentsForTextFiles()
        Dim asked As New List(Of String)
        Dim cancel As Action(Of Form) = Sub(dialog)
                                            ' The dialog form handed to the action keeps the
                                            ' FileDialog that raised it in a private field named
                                            ' owner. Reflection reads that field so the test can
                                            ' record the dialog's type, start folder and filter.
                                            Dim owner As FileDialog = dialog.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
                                            asked.Add(owner.GetType().Name & " " & owner.InitialDirectory & " " & owner.Filter)
                                            Dialogs.Press(dialog.Controls.OfType(Of Button)().First(Function(button) button.Text = "Cancel"))(dialog)
                                        End Sub
        Shell(Sub(parent)
                  parent.NewToolStripMenuItem.PerformClick()
                  Using dialogs As New Dialogs(cancel, cancel, cancel)
                      parent.OpenToolStripMenuItem.PerformClick()
                      parent.OpenToolStripButton.PerformClick()
                      parent.SaveAsToolStripMenuItem.PerformClick()
                  End Using
                  ' All three dialogs were cancelled, so Open added no child and only the window
                  ' opened first remains.
                  Assert.Equal({"Window 1"}, Titles(parent))
              End Sub)
        Dim documents As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim filter As String = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        Assert.Equal({"OpenFileDialog " & documents & " " & filter, "OpenFileDialog " & documents & " " & filter, "SaveFileDialog " & documents & " " & filter}, asked)
    End Sub

    <Fact>
    Public Sub ViewHidesAndShowsTheToolbarAndStatusBar()
        Shell(Sub(parent)
                  parent.ToolBarToolStripMenuItem.PerformClick()
                  parent.StatusBarToolStripMenuItem.PerformClick()
                  Assert.False(parent.ToolStrip.Visible)
                  Assert.False(parent.StatusStrip.Visible)
                  parent.ToolBarToolStripMenuItem.PerformClick()
                  parent.StatusBarToolStripMenuItem.PerformClick()
                  Assert.True(parent.ToolStrip.Visible)
                  Assert.True(parent.StatusStrip.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub WindowsLaysOutAndClosesTheChildren()
        Shell(Sub(parent)
                  ' Close All runs first on a shell with no children, so it must cope with an
                  ' empty MdiChildren.
                  parent.CloseAllToolStripMenuItem.PerformClick()
                  For child As Integer = 1 To 3
                      parent.NewWindowToolStripMenuItem.PerformClick()
                  Next
                  ' The array is taken once, so every later assert looks at the same three forms
                  ' after each layout.
                  Dim children As Form() = parent.MdiChildren
                  parent.TileVerticalToolStripMenuItem.PerformClick()
                  ' Tiled vertically, the three children sit side by side: three distinct lefts
                  ' and one shared top. Tiled horizontally, it is the reverse.
                  Assert.Equal(3, children.Select(Function(child) child.Left).Distinct().Count())
                  Assert.Equal(1, children.Select(Function(child) child.Top).Distinct().Count())
                  parent.TileHorizontalToolStripMenuItem.PerformClick()
                  Assert.Equal(1, children.Select(Function(child) child.Left).Distinct().Count())
                  Assert.Equal(3, children.Select(Function(child) child.Top).Distinct().Count())
                  parent.CascadeToolStripMenuItem.PerformClick()
                  ' Cascade moves each child down and to the right of the one before it.
                  Assert.True(children(0).Top < children(1).Top AndAlso children(1).Top < children(2).Top)
                  Assert.True(children(0).Left < children(1).Left AndAlso children(1).Left < children(2).Left)
                  ' Mono leaves minimized children where they are, so Arrange Icons is only run here.
                  parent.ArrangeIconsToolStripMenuItem.PerformClick()
                  parent.CloseAllToolStripMenuItem.PerformClick()
                  Assert.Empty(parent.MdiChildren)
              End Sub)
    End Sub

    <Fact>
    Public Sub FileExitClosesTheWindow()
        Shell(Sub(parent)
                  parent.ExitToolStripMenuItem.PerformClick()
                  ' Exit disposes the parent itself, before the Using in Shell reaches its end.
                  Assert.True(parent.IsDisposed)
              End Sub)
    End Sub
End Class
