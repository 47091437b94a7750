''' <summary>
''' Wraps each line of the input box in an HTML span whose colour fades from the colour chosen in
''' cbx_From to the one chosen in cbx_To. The spans go to the output box and, when the check box is
''' ticked, to the clipboard. The load handler fills both combo boxes from two parallel arrays,
''' where cod_idx holds an ARGB code for each label in col_idx at the same index. The click handler
''' reads the start and end components from those codes, derives a per-line step and then walks the
''' text line by line.
''' </summary>
Public Class User_Form

    ''' <summary>
    ''' Colour labels shown in both combo boxes, paired by index with the codes in cod_idx.
    ''' </summary>
    Dim col_idx(7) As String
    Dim cod_idx(7)
    Dim cnt_lf As Double
    ''' <summary>
    ''' Running colour components, advanced by the step values after each line's colour is written.
    ''' </summary>
    Dim st_blu As Double
    Dim st_grn As Double
    Dim st_red As Double
    Dim ed_blu As Double
    Dim ed_grn As Double
    Dim ed_red As Double
    ''' <summary>
    ''' Per-line increments for each component, derived once per click from the start colour, the
    ''' end colour and the number of steps.
    ''' </summary>
    Dim step_b As Double
    Dim step_g As Double
    Dim step_r As Double
    Dim clr_str As String
    Dim str_text As String
    Private Sub btn_Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Change.Click
        ' Each line is cut at its LF, less a CR before it, and the rest starts after the LF, so the
        ' text must end with a line break.
        If 0 < tbx_input.Text.Length And tbx_input.Text.Length <> tbx_input.Text.LastIndexOf(vbLf) + 1 Then
            tbx_input.Text &= vbCrLf
        End If
        ' Splitting text that ends in LF leaves one empty piece after the last LF, so the upper
        ' bound equals the line count; empty text gives 0 and the handler stops.
        cnt_lf = UBound(tbx_input.Text.Split(vbLf))
        If cnt_lf = 0 Then Exit Sub
        ' From here it counts the steps between lines, one fewer than the lines: 3 lines give 2
        ' steps.
        cnt_lf -= 1

        ' Characters 5 to 10 of a code such as &HFF0000FF& are the red, green and blue hex pairs
        ' after the &HFF prefix; for that code red and green read 0 and blue reads 255.
        st_red = Val("&h" & Mid(cod_idx(cbx_From.SelectedIndex), 5, 2))
        st_grn = Val("&h" & Mid(cod_idx(cbx_From.SelectedIndex), 7, 2))
        st_blu = Val("&h" & Mid(cod_idx(cbx_From.SelectedIndex), 9, 2))
        ed_red = Val("&h" & Mid(cod_idx(cbx_To.SelectedIndex), 5, 2))
        ed_grn = Val("&h" & Mid(cod_idx(cbx_To.SelectedIndex), 7, 2))
        ed_blu = Val("&h" & Mid(cod_idx(cbx_To.SelectedIndex), 9, 2))
        ' A True comparison is -1, so subtracting it adds 1 when the quotient leaves a remainder and
        ' the line before the last, stepped with it, stays within the end colour: black to blue over
        ' 4 lines gives 255/3 = 85, 85 Mod 3 = 1, step 86; over 18 lines the step stays 255/17 = 15.
        step_b = (ed_blu - st_blu) / cnt_lf - ((ed_blu - st_blu) / cnt_lf Mod cnt_lf > 0 And st_blu + ((ed_blu - st_blu) / cnt_lf + 1) * (cnt_lf - 1) <= ed_blu)
        step_g = (ed_grn - st_grn) / cnt_lf - ((ed_grn - st_grn) / cnt_lf Mod cnt_lf > 0 And st_grn + ((ed_grn - st_grn) / cnt_lf + 1) * (cnt_lf - 1) <= ed_grn)
        step_r = (ed_red - st_red) / cnt_lf - ((ed_red - st_red) / cnt_lf Mod cnt_lf > 0 And st_red + ((ed_red - st_red) / cnt_lf + 1) * (cnt_lf - 1) <= ed_red)
        tbx_output.Text = ""
        str_text = tbx_input.Text
        Do While str_text <> ""
            ' Hex drops any fraction, and the leading 0 pads a single digit, so 10 becomes 0A.
            clr_str = Strings.Right("0" & Hex(st_red), 2) & Strings.Right("0" & Hex(st_grn), 2) & Strings.Right("0" & Hex(st_blu), 2)
            st_red += step_r
            st_grn += step_g
            st_blu += step_b
            ' When nothing follows this LF, this is the last line, and it takes the end colour
            ' straight from its code so that rounded steps cannot leave it short.
            If Mid(str_text, str_text.IndexOf(vbLf) + 2, str_text.Length) = "" Then
                clr_str = Mid(cod_idx(cbx_To.SelectedIndex), 5, 6)
            End If
            tbx_output.Text = tbx_output.Text & "<span style=""color:#" & clr_str & """>" & Mid(str_text, 1, str_text.IndexOf(vbLf)).TrimEnd(vbCr) & "</span>" & vbCrLf
            ' IndexOf is zero-based and Mid is one-based, so adding 2 starts just past the LF; the
            ' loop ends once the text after the last LF is empty.
            str_text = Mid(str_text, str_text.IndexOf(vbLf) + 2, str_text.Length)
        Loop
        If chk_ClipBoard.Checked = True Then
            Clipboard.SetDataObject(tbx_output.Text)
        End If

    End Sub

    Private Sub User_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        col_idx(0) = "黒" : col_idx(1) = "青" : col_idx(2) = "緑" : col_idx(3) = "水"
        col_idx(4) = "赤" : col_idx(5) = "桃" : col_idx(6) = "黄" : col_idx(7) = "白"
        cod_idx(0) = "&HFF000000&" : cod_idx(1) = "&HFF0000FF&" : cod_idx(2) = "&HFF00FF00&" : cod_idx(3) = "&HFF00FFFF&"
        cod_idx(4) = "&HFFFF0000&" : cod_idx(5) = "&HFFFF00FF&" : cod_idx(6) = "&HFFFFFF00&" : cod_idx(7) = "&HFFFFFFFF&"
        ' Items are added in array order, so a combo box's SelectedIndex indexes cod_idx directly.
        For i As Integer = 0 To 7
            cbx_From.Items.Add(col_idx(i))
            cbx_To.Items.Add(col_idx(i))
        Next
        cbx_From.SelectedIndex = 0
        cbx_To.SelectedIndex = 0
        cbx_From.ForeColor = Color.White
        cbx_From.BackColor = Color.FromArgb(CInt(Val(cod_idx(cbx_From.SelectedIndex))))
        cbx_To.ForeColor = Color.White
        cbx_To.BackColor = Color.FromArgb(CInt(Val(cod_idx(cbx_To.SelectedIndex))))
    End Sub

    Private Sub cbx_From_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbx_From.SelectedIndexChanged
        ' The whole code is read as one ARGB value for the background, the same code that the
        ' click handler splits into its components.
        cbx_From.BackColor = Color.FromArgb(CInt(Val(cod_idx(cbx_From.SelectedIndex))))
        Select Case cbx_From.SelectedIndex
            Case 0, 1, 4
                cbx_From.ForeColor = Color.White
            Case Else
                cbx_From.ForeColor = Color.Black
        End Select
        btn_Change.Focus()
    End Sub
    Private Sub cbx_To_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbx_To.SelectedIndexChanged
        cbx_To.BackColor = Color.FromArgb(CInt(Val(cod_idx(cbx_To.SelectedIndex))))
        Select Case cbx_To.SelectedIndex
            Case 0, 1, 4
                cbx_To.ForeColor = Color.White
            Case Else
                cbx_To.ForeColor = Color.Black
        End Select
        btn_Change.Focus()
    End Sub
End Class
