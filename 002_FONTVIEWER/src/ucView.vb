''' <summary>
''' One row of the font list, showing a font name beside sample text drawn in that font. The rows
''' are kept in ucvFont and share one splitter position, which is copied to every row and saved to
''' settings. The button asks for confirmation, removes the name from strFontName, writes it at the
''' top of FontList.dat and recomputes the page label on frmMain.
''' </summary>
Public Class ucView
    Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    Private Sub scView_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles scView.SplitterMoved
        ' Moves are ignored while ResizeFlag is off, and rFlag starts out off.
        If rFlag = False Then Exit Sub

        For Each u As ucView In ucvFont
            If u Is Me Then
            Else
                ' Turning the flag off around each copy keeps the other row's SplitterMoved from
                ' copying the position back and looping.
                u.ResizeFlag = False
                u.scView.SplitterDistance = scView.SplitterDistance
                u.ResizeFlag = True
            End If
        Next

        If My.MySettings.Default.SplitterDistance = scView.SplitterDistance Then Exit Sub
        My.MySettings.Default.SplitterDistance = scView.SplitterDistance
        My.MySettings.Default.Save()
    End Sub
    Private Sub txtFontName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFontName.TextChanged
        ' An empty name disables the sample box, the name box and the button together.
        Dim flag As Boolean = Not (txtFontName.Text = "")
        txtFontText.Enabled = flag
        txtFontName.Enabled = flag
        btnView.Enabled = flag
    End Sub
    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click
        Dim dlg As DialogResult
        dlg = MessageBox.Show(txtFontName.Text & " をリストより消去します。（設定より復元する" & _
                              "ことはできます。）", "消去確認", MessageBoxButtons.OKCancel, _
                              MessageBoxIcon.Asterisk)
        If dlg = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim strText As String = txtFontName.Text

        Dim n As Integer
        Dim max As Integer
        ' This loop leaves n at the name's index, and the next loop shifts later entries down over
        ' it before the array shrinks by one.
        For n = 0 To strFontName.Length - 1
            If strFontName(n) = strText Then
                Exit For
            End If
        Next
        Dim i As Integer
        For i = n + 1 To strFontName.Length - 1
            strFontName(i - 1) = strFontName(i)
        Next
        ReDim Preserve strFontName(strFontName.Length - 1 - 1)

        ' The removed name goes at the top of FontList.dat, above the lines already in the file.
        strText += vbCrLf & IO.File.ReadAllText(Application.StartupPath & "\FontList.dat")
        IO.File.WriteAllText(Application.StartupPath & "\FontList.dat", strText)

        strText = DirectCast(ParentForm, frmMain).tslblPage.Text
        ' For example, 24 names left with ViewCount 10 give (23 \ 10) + 1 = 3 pages, and a current
        ' page of 4 is pulled back to 3.
        max = (strFontName.Length - 1) \ My.MySettings.Default.ViewCount + 1
        If strText <> intPage.ToString & " / " & max.ToString Then
            If intPage > max Then
                intPage = max
            End If
            strText = intPage.ToString & " / " & max.ToString
        End If
        ' Clearing the label first makes the next assignment a real change, even when the text
        ' matches the old one.
        DirectCast(ParentForm, frmMain).tslblPage.Text = ""
        DirectCast(ParentForm, frmMain).tslblPage.Text = strText

    End Sub


    Public Sub SettxtFontText(ByVal strFontText As String, ByVal intFontSize As Integer)
        Dim OldFont As System.Drawing.Font = txtFontText.Font
        txtFontText.Font = New System.Drawing.Font(txtFontName.Text, intFontSize)
        ' The previous font is freed, except the one first inherited from the view.
        If OldFont IsNot Me.Font Then OldFont.Dispose()
        ' The row's height follows the sample box, which resizes to its new font, plus the top and
        ' bottom padding.
        Me.Height = txtFontText.Height + Me.Padding.Top + Me.Padding.Bottom
        If txtFontName.Text = "" Then
            txtFontText.Text = ""
        Else
            txtFontText.Text = strFontText
        End If
    End Sub

    Private rFlag As Boolean = False
    Public Property ResizeFlag() As Boolean
        Get
            Return rFlag
        End Get
        Set(ByVal value As Boolean)
            rFlag = value
        End Set
    End Property
End Class
