''' <summary>
''' Example: one window built on FormBasic that holds one of each of the library's controls. The
''' help button shows a message; the text box's side button asks for a new value.
''' </summary>
Public Class MainForm
    Inherits FormBasic

    ''' <summary>
    ''' WithEvents is what lets Box_btn2Click attach through Handles. ShowButton puts up the side
    ''' button whose btn2Click that handler answers.
    ''' </summary>
    Private WithEvents Box As New TextBoxControl With {.Width = 240, .Hint = "Type here, or press ...", .ShowHint = True, .ShowButton = True}

    Public Sub New(ByVal explorerRoot As String)
        Text = "GARTALIN Windows Forms"
        ClientSize = New Size(900, 560)
        ShowHelpButton = True
        ShowMinimizeButton = True
        ShowMaximizeButton = True
        ShowCloseButton = True
        Sizeable = True

        Dim label As New LabelControl With {.Text = "LabelControl with a bottom border", .BottomBorder = True}

        Dim group As New GroupBoxControl With {.Size = New Size(240, 120), .Text = "GroupBoxControl", .CheckStyle = GroupBoxControl.CheckMode.CheckBox, .ShowCollapseButton = True}

        Dim table As New TableLayoutControl With {.Size = New Size(240, 80), .ColumnCount = 2, .RowCount = 2, .ShowBorder = True}
        ' Two columns and two rows at 50 percent each split the 240 by 80 table into four cells of
        ' about 120 by 40.
        For i As Integer = 0 To 1
            table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50))
            table.RowStyles.Add(New RowStyle(SizeType.Percent, 50))
        Next
        table.CellsColor.Add(New CellColor With {.Column = 0, .Row = 0, .Color = Color.LightSteelBlue, .CellText = "A1"})
        table.CellsColor.Add(New CellColor With {.Column = 1, .Row = 1, .Color = Color.Khaki, .CellText = "B2", .HorizontalAlighnment = StringAlignment.Far})

        Dim combo As New ComboboxControl With {.Width = 240, .BorderColor = Color.SteelBlue, .ShowBorder = True}
        combo.Items.AddRange(New Object() {"One", "Two", "Three"})

        Dim tree As New Explorer With {.Size = New Size(260, 420)}
        ' Only a root given on the command line switches the tree to RootDir.Other. Without one,
        ' Explorer keeps the root it starts with.
        If explorerRoot IsNot Nothing Then
            tree.ORoot = explorerRoot
            tree.Root = Explorer.RootDir.Other
        End If

        Dim rich As New ExtendedRichTextBox With {.Size = New Size(300, 200), .Text = "ExtendedRichTextBox"}

        Dim content As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(8)}
        content.Controls.AddRange(New Control() {Box, label, group, table, combo, tree, rich})
        Controls.Add(content)
        ' Index 0 is the top of the z-order, which WinForms docks last. A Fill control there takes
        ' only the space left by any other docked children, instead of lying under them.
        Controls.SetChildIndex(content, 0)
    End Sub

    Private Sub MainForm_HelpButtonClicked(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HelpButtonClicked
        mduDialogs.ShowMessage(Me, "Each control of the library is on this window.", "Help")
    End Sub

    Private Sub Box_btn2Click(ByVal sender As Object, ByVal e As EventArgs) Handles Box.btn2Click
        ' answer starts as the current text. As DialogTests shows, a cancelled InputBox leaves the
        ' ByRef value untouched, so cancelling writes the old text back.
        Dim answer As String = Box.Text
        mduDialogs.InputBox(Me, "New value for the box:", "Input", Box.Text, TextBoxControl.InputType.Any, answer)
        Box.Text = answer
    End Sub

    <STAThread> Public Shared Sub Main(ByVal args As String())
        ' The first command-line argument, if there is one, becomes the explorer root; otherwise
        ' Nothing is passed.
        Application.Run(New MainForm(If(args.Length > 0, args(0), Nothing)))
    End Sub
End Class
