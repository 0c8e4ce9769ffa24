Imports System.IO
Imports System.Reflection

Public Class Form1Tests

    ' Runs the click and returns the text of the MsgBox it shows, closing that box from a timer
    ' that ticks inside the box's modal loop; Nothing when no box is shown.
    Private Shared Function MessageShownBy(click As Action) As String
        Dim text As String = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                If box IsNot Nothing Then
                    text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                    box.Close()
                End If
            End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return text
    End Function

    <Fact>
    Public Sub EnterMovesFocusToTheNextField()
        Using form As New Form1()
            form.Show()
            Dim size As Control = form.Controls("TextBox1")
            size.Focus()
            ' A WM_CHAR for Enter, as the keyboard hands it to the focused field.
            Dim enter As Message = Message.Create(size.Handle, &H102, New IntPtr(13), IntPtr.Zero)
            GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(size, {enter})
            Assert.Same(form.Controls("TextBox2"), form.ActiveControl)
        End Using
    End Sub

    <Fact>
    Public Sub HelpMenuShowsVersionAndAuthor()
        Using form As New Form1()
            form.Show()
            Dim help As ToolStripMenuItem = form.MainMenuStrip.Items("ヘルプHToolStripMenuItem")
            Assert.Equal(Application.ProductName & vbNewLine & "バージョン 1.0.0.0",
                         MessageShownBy(AddressOf help.DropDownItems("バージョンToolStripMenuItem").PerformClick))
            Assert.Equal("佐藤　花子", MessageShownBy(AddressOf help.DropDownItems("制作ToolStripMenuItem").PerformClick))
            ' The program itself shows its own assembly's version, set in its project file.
            Assert.Equal("1.0.0.0", GetType(Form1).Assembly.GetCustomAttribute(Of AssemblyInformationalVersionAttribute)().InformationalVersion)
        End Using
    End Sub

End Class
