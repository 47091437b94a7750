''' <summary>
''' Drives the real User_Form as the program makes it: shown, so that Load fills the combo boxes.
''' </summary>
Public Class User_FormTests

    ''' <summary>
    ''' Expected items of both combo boxes, in order; the name at index i pairs with the ARGB value
    ''' at the same index in Codes.
    ''' </summary>
    Private Shared ReadOnly Names() As String = {"黒", "青", "緑", "水", "赤", "桃", "黄", "白"}
    ''' <summary>
    ''' Opaque ARGB values that BackColor must match after index i is chosen; they compare as the
    ''' signed Integers that ToArgb returns.
    ''' </summary>
    Private Shared ReadOnly Codes() As Integer = {&HFF000000, &HFF0000FF, &HFF00FF00, &HFF00FFFF, &HFFFF0000, &HFFFF00FF, &HFFFFFF00, &HFFFFFFFF}

    ''' <summary>
    ''' Expected output for four lines going from index 0 to index 1: the blue channel climbs from
    ''' 00 to FF in steps, each line becomes a span, and every line ends in CRLF.
    ''' </summary>
    Private Const BlackToBlue As String =
        "<span style=""color:#000000"">one</span>" & vbCrLf &
        "<span style=""color:#000056"">two</span>" & vbCrLf &
        "<span style=""color:#0000AC"">three</span>" & vbCrLf &
        "<span style=""color:#0000FF"">four</span>" & vbCrLf

    ''' <summary>
    ''' Looks only among the form's direct child controls, so a control nested in a container would
    ''' come back as Nothing.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(form As User_Form, name As String) As T
        Return DirectCast(form.Controls(name), T)
    End Function

    ''' <summary>
    ''' Fills the input, both indexes and the check box before clicking, so the click handler sees
    ''' every setting, then reads the output it wrote.
    ''' </summary>
    Private Shared Function Make(form As User_Form, input As String, fromIndex As Integer, toIndex As Integer, Optional clipBoard As Boolean = False) As String
        Find(Of TextBox)(form, "tbx_input").Text = input
        Find(Of ComboBox)(form, "cbx_From").SelectedIndex = fromIndex
        Find(Of ComboBox)(form, "cbx_To").SelectedIndex = toIndex
        Find(Of CheckBox)(form, "chk_ClipBoard").Checked = clipBoard
        Find(Of Button)(form, "btn_Change").PerformClick()
        Return Find(Of TextBox)(form, "tbx_output").Text
    End Function

    <Fact>
    Public Sub Start_FillsBothComboBoxesAndShowsBlackInWhite()
        Using form As New User_Form()
            form.Show()
            For Each name In {"cbx_From", "cbx_To"}
                Dim box = Find(Of ComboBox)(form, name)
                Assert.Equal(Names, box.Items.Cast(Of String)().ToArray())
                Assert.Equal("黒", box.Text)
                Assert.Equal(Color.Black.ToArgb(), box.BackColor.ToArgb())
                Assert.Equal(Color.White.ToArgb(), box.ForeColor.ToArgb())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAColour_PaintsTheComboBox()
        Using form As New User_Form()
            form.Show()
            For Each name In {"cbx_From", "cbx_To"}
                Dim box = Find(Of ComboBox)(form, name)
                ' Runs downward so the first assignment moves away from index 0, which Load
                ' already selected; each step is then a real change that repaints the box.
                For i = Names.Length - 1 To 0 Step -1
                    box.SelectedIndex = i
                    Assert.Equal(Codes(i), box.BackColor.ToArgb())
                    ' Indexes 0, 1 and 4 expect white text and all others black.
                    Dim text = If(i = 0 OrElse i = 1 OrElse i = 4, Color.White, Color.Black)
                    Assert.Equal(text.ToArgb(), box.ForeColor.ToArgb())
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Make_StepsFromTheFromColourToTheToColour()
        Using form As New User_Form()
            form.Show()
            ' CRLF line breaks, the last one missing: it is added to the input.
            Assert.Equal(BlackToBlue, Make(form, "one" & vbCrLf & "two" & vbCrLf & "three" & vbCrLf & "four", 0, 1))
            ' The click also rewrites the input box, adding the missing last break.
            Assert.Equal("one" & vbCrLf & "two" & vbCrLf & "three" & vbCrLf & "four" & vbCrLf, Find(Of TextBox)(form, "tbx_input").Text)
            ' LF line breaks alone, as Enter gives under Mono.
            Assert.Equal(BlackToBlue, Make(form, "one" & vbLf & "two" & vbLf & "three" & vbLf & "four" & vbLf, 0, 1))
            ' White down to red over three lines.
            Assert.Equal(
                "<span style=""color:#FFFFFF"">a</span>" & vbCrLf &
                "<span style=""color:#FF8080"">b</span>" & vbCrLf &
                "<span style=""color:#FF0000"">c</span>" & vbCrLf,
                Make(form, "a" & vbCrLf & "b" & vbCrLf & "c", 7, 4))
            ' Black to blue over 18 lines: the line before the last stays below FF, not wrapped to 00.
            Dim lines = Make(form, String.Join(vbLf, Enumerable.Range(1, 18)), 0, 1).Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal("<span style=""color:#0000F0"">17</span>", lines(16))
        End Using
    End Sub

    <Fact>
    Public Sub Make_WithEmptyInputMakesNothing()
        Using form As New User_Form()
            form.Show()
            Assert.Equal("", Make(form, "", 0, 1))
            ' Empty input gets no added line break.
            Assert.Equal("", Find(Of TextBox)(form, "tbx_input").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Make_WithClipBoardCheckedCopiesTheOutput()
        Using form As New User_Form()
            form.Show()
            ' Seeding the clipboard first keeps an earlier run's matching text from passing the
            ' assert.
            Clipboard.SetText("before")
            Make(form, "one" & vbLf & "two" & vbLf & "three" & vbLf & "four", 0, 1, clipBoard:=True)
            Assert.Equal(BlackToBlue, Clipboard.GetText())
        End Using
    End Sub

End Class
