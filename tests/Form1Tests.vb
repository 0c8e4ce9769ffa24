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

    ' Fills 呼び径, 全長 and 材料コード, presses 確定 with no zumenn.bmp left from before, and
    ' returns the message shown; openpic's own message when the drawing is saved.
    Private Shared Function Draw(form As Form1, size As String, length As String, code As String) As String
        form.Controls("TextBox1").Text = size
        form.Controls("TextBox2").Text = length
        form.Controls("TextBox3").Text = code
        File.Delete(BitmapPath)
        Return MessageShownBy(AddressOf CType(form.Controls("Button1"), Button).PerformClick)
    End Function

    Private Shared ReadOnly BitmapPath As String = Path.Combine(Application.StartupPath, "zumenn.bmp")

    ' The saved drawing's pixel at x, y.
    Private Shared Function DrawingPixel(x As Integer, y As Integer) As Color
        Using drawing As New Bitmap(BitmapPath)
            Assert.Equal(New Size(840, 1188), drawing.Size)
            Return drawing.GetPixel(x, y)
        End Using
    End Function

    <Fact>
    Public Sub ConfirmDrawsAndSavesTheBolt()
        Using form As New Form1()
            form.Show()
            Draw(form, "5", "20", "cm")
            ' The head's face line, at 端面表示 (120) × ピクセル数 (4) across and a few pixels above
            ' the axis at 520.
            Assert.Equal(Color.Black.ToArgb(), DrawingPixel(120 * 4, 515).ToArgb())
            Assert.Equal("SCM435", form.Controls("TextBox4").Text)
            Assert.Equal("焼入焼戻し　HRC33-39", form.Controls("TextBox5").Text)
            ' At ピクセル数 8 the M10 end view's inner arc (centre 45 × 8 = 360, 520; radius
            ' (18.3 − 2) / 2 × 8) runs up to the slot line at 520 − 2.5 / 2 × 8 = 510.
            form.Controls("TextBox8").Text = "8"
            Draw(form, "10", "40", "cm")
            Assert.Equal(Color.Black.ToArgb(), DrawingPixel(424, 512).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ConfirmWithAnUnknownSizeDrawsOnlyFrameAndTitleBlock()
        Using form As New Form1()
            form.Show()
            Draw(form, "7", "20", "cm")
            Assert.NotEqual(Color.Black.ToArgb(), DrawingPixel(120 * 4, 515).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ConfirmWithoutLengthShowsTheConversionErrorAndSavesNothing()
        Using form As New Form1()
            form.Show()
            Assert.Equal("Conversion from string """" to type 'Decimal' is not valid.", Draw(form, "5", "", "cm"))
            Assert.False(File.Exists(BitmapPath))
        End Using
    End Sub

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
