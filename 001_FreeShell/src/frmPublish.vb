''' <summary>
''' Lets the user choose a background color, either through a color dialog or by typing a "#RRGGBB"
''' code, and keeps the text box, swatch label and dialog color in step. The swatch's BackColor
''' holds the current color. Loading copies the dialog's color into it, and picking a color writes
''' the hex text. Each seven-character text is parsed back into the swatch and dialog. Publishing
''' rewrites the text from the swatch and closes with an OK result.
''' </summary>
Public Class frmPublish

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private red As String
    Private green As String
    Private blue As String
    Private R As Integer
    Private G As Integer
    Private B As Integer

    Private colorIsInvalid As Boolean = False

    Private Sub btnChooseColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseColor.Click

        Dim dlgResult As DialogResult

        dlgResult = dlgColorPicker.ShowDialog()

        If dlgResult = Windows.Forms.DialogResult.OK Then

            'New code to handle color changes
            R = dlgColorPicker.Color.R
            G = dlgColorPicker.Color.G
            B = dlgColorPicker.Color.B

            red = Hex(R)
            green = Hex(G)
            blue = Hex(B)

            ' Hex drops leading zeros, so each channel is padded to two digits; for example R = 10
            ' gives "A", which becomes "0A".
            While red.Length < 2
                red = "0" + red
            End While

            While green.Length < 2
                green = "0" + green
            End While

            While blue.Length < 2
                blue = "0" + blue
            End While

            red = red.Substring(0, 2)
            green = green.Substring(0, 2)
            blue = blue.Substring(0, 2)

            ' Assigning the text raises TextChanged, which parses it back and updates the swatch
            ' and dialog color.
            txtBackgroundColor.Text = "#" + red + green + blue

            While txtBackgroundColor.Text.Length < 7
                txtBackgroundColor.Text += "0"
            End While

            lblColorSwatch.BackColor = dlgColorPicker.Color

        End If

    End Sub

    Private Sub btnPublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPublish.Click

        Dim red, green, blue As String
        ' The code is rebuilt from the swatch, so the text box ends with a full seven-character
        ' code for the last accepted color even if partial text was left in it.
        red = Hex(lblColorSwatch.BackColor.R)
        green = Hex(lblColorSwatch.BackColor.G)
        blue = Hex(lblColorSwatch.BackColor.B)
        dlgColorPicker.Color = lblColorSwatch.BackColor

        While red.Length < 2
            red = "0" + red
        End While

        While green.Length < 2
            green = "0" + green
        End While

        While blue.Length < 2
            blue = "0" + blue
        End While

        txtBackgroundColor.Text = "#" + red + green + blue

        ' The OK result tells the caller that ShowDialog ended through Publish rather than Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub frmPublish_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblColorSwatch.BackColor = dlgColorPicker.Color

    End Sub

    Private Sub txtBackgroundColor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBackgroundColor.TextChanged

        Dim red, green, blue As Integer
        ' Only seven-character text is parsed, so shorter or longer input leaves the swatch
        ' untouched, and the leading character is not checked.
        If txtBackgroundColor.Text.Length = 7 Then
            Try
                red = Int32.Parse(txtBackgroundColor.Text.Substring(1, 2), Globalization.NumberStyles.HexNumber)
                green = Int32.Parse(txtBackgroundColor.Text.Substring(3, 2), Globalization.NumberStyles.HexNumber)
                blue = Int32.Parse(txtBackgroundColor.Text.Substring(5, 2), Globalization.NumberStyles.HexNumber)


                ' The pairs are red, green and blue: "#FF0010" gives (255, 0, 16).
                lblColorSwatch.BackColor = Color.FromArgb(red, green, blue)
                dlgColorPicker.Color = lblColorSwatch.BackColor
                colorIsInvalid = False
            Catch ex As Exception

                ' A non-hex pair such as "GG" lands here, setting the flag and keeping the
                ' previous swatch color.
                colorIsInvalid = True

            End Try
        End If


    End Sub

End Class
