''' <summary>
''' Builds a colour-choosing dialog at load time. It reads colours from the KnownColor enumeration
''' and lays out a swatch label and a name label for each colour, in columns of RowsPerColumn rows.
''' It then sizes the form and places pnlControls to fit. Both labels share one click handler that
''' writes into SelectedColor, which OK and Cancel leave for the caller after setting DialogResult.
''' </summary>
Public Class dlgColorPicker

    Private ColumnOffset As Integer = 20
    Private ColumnSpacing As Integer = 0
    Private RowOffset As Integer = 20
    Private RowSpacing As Integer = 20
    Private RowsPerColumn As Integer = 25

    Private MyFont As New Font("Arial", 9)
    Private BoxSize As Integer = 15

    Private Sub dlgColorPicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Font = MyFont
        lblTextSize.Font = MyFont
        Dim clrs As Color()
        Dim allKnowns As Array = [Enum].GetValues(GetType(KnownColor))

        ' The array is 33 entries shorter than the enumeration, and the loop reads from offset 26,
        ' so the first 26 and last seven entries are left out.
        ReDim clrs(allKnowns.Length - 1 - 33)
        For i As Integer = 0 To clrs.Length - 1
            clrs(i) = Color.FromName(allKnowns(i + 26).ToString)
        Next

        Dim lblBox As New Label()
        lblBox.Font = MyFont

        Dim Xoffset As Integer = ColumnOffset
        Dim Yoffset As Integer = RowOffset

        Dim maxWidthColumn As Integer = 0

        Dim maxHeight As Integer = 0
        Dim fullHeight As Integer = 0
        Dim secondColumnOffsetX As Integer = 0
        For i As Integer = 0 To clrs.Length - 1
            ' The row wraps every RowsPerColumn items. For example, i = 25 gives row 0 at Y = 20
            ' in a new column, and row 24 gives Y = 20*24+20 = 500.
            Dim RowNr As Integer = i Mod RowsPerColumn
            Yoffset = (RowSpacing * RowNr) + RowOffset
            ' This ends as the Y of the final colour only, and is compared later with the panel's
            ' top.
            fullHeight = Yoffset
            maxHeight = Max(Yoffset, maxHeight)

            lblBox = New Label()
            lblBox.Name = "lblBox" & Format(i, "00")
            lblBox.AutoSize = False
            lblBox.Size = New Size(BoxSize, BoxSize)
            lblBox.Location = New Point(Xoffset, Yoffset)

            lblBox.BorderStyle = BorderStyle.FixedSingle
            lblBox.BackColor = clrs(i)
            lblBox.Font = MyFont
            AddHandler lblBox.Click, AddressOf lblColor_Click
            Controls.Add(lblBox)
            lblBox = Nothing

            lblBox = New Label()
            lblBox.Name = "lblName" & Format(i, "00")
            lblBox.AutoSize = True
            lblBox.Location = New Point(Xoffset + BoxSize + 2, Yoffset)
            lblBox.BorderStyle = BorderStyle.None
            lblBox.BackColor = Color.Transparent
            lblBox.Font = MyFont
            lblBox.Text = GetColorName(clrs(i))
            ' This tracks the widest name in the current column, which sets where the next column
            ' starts.
            maxWidthColumn = Max(maxWidthColumn, lblBox.PreferredWidth + ColumnOffset)
            AddHandler lblBox.Click, AddressOf lblColor_Click
            Controls.Add(lblBox)
            lblBox = Nothing

            ' When a column closes, secondColumnOffsetX keeps that column's left edge, so after
            ' the loop it holds the last column's X.
            If RowNr = RowsPerColumn - 1 Or i = clrs.Length - 1 Then
                secondColumnOffsetX = Xoffset
                Xoffset += BoxSize + 2 + maxWidthColumn + ColumnOffset
                maxWidthColumn = 0
            End If
        Next
        ' With full columns, the last row's Y is 500, giving a client height of 500 + 20 + 20 =
        ' 540.
        Dim newHeight As Integer = maxHeight + RowSpacing + RowOffset
        Dim newWidth As Integer = Xoffset
        Dim pnlControlsX As Integer = secondColumnOffsetX - 2
        Dim pnlControlsY As Integer = newHeight - pnlControls.Height - RowOffset - 2
        ' If the panel would overlap the last column's rows, the form widens by one column width
        ' and the panel moves to the right of every column.
        If pnlControlsY + RowOffset < fullHeight Then
            newWidth += (Xoffset - secondColumnOffsetX)
            pnlControlsX = Xoffset - 2
        End If

        Me.ClientSize = New Size(newWidth, newHeight)
        pnlControls.Location = New Point(pnlControlsX, pnlControlsY)

        CenterForm(Me)
        Refresh()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub lblColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Swatches carry the colour in BackColor, while name labels carry text that Color.FromName
        ' turns back into a colour.
        If sender.name Like "lblBox*" Then
            SelectedColor = sender.backcolor
        ElseIf sender.name Like "lblName*" Then
            SelectedColor = Color.FromName(sender.text)
        End If

    End Sub
    ''' <summary>
    ''' The value is stored in lblSelectedColor.BackColor, so setting it also updates the preview.
    ''' </summary>
    Public Property SelectedColor() As Color
        Get
            Return lblSelectedColor.BackColor
        End Get
        Set(ByVal value As Color)
            lblSelectedColor.BackColor = value
        End Set
    End Property

    ''' <summary>
    ''' Strips the Color.ToString wrapper, so "Color [Red]" becomes "Red", a form Color.FromName
    ''' accepts.
    ''' </summary>
    Private Function GetColorName(ByVal clr As Color) As String
        Dim temp As String = clr.ToString()
        temp = Replace(temp, "Color [", "")
        temp = Replace(temp, "]", "")

        Return temp
    End Function

End Class
