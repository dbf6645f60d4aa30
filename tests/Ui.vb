Imports System.Reflection

''' <summary>Opens PreviewForm as the visualizer does and answers its modal windows.</summary>
Friend Module Ui

    ''' <summary>A 3 x 2 white image whose top-left pixel is red.</summary>
    Function Marked(Optional ByVal format As Imaging.PixelFormat = Imaging.PixelFormat.Format32bppArgb) As Bitmap
        Dim bmp As New Bitmap(3, 2, format)
        For x As Integer = 0 To 2
            bmp.SetPixel(x, 0, If(x = 0, Color.Red, Color.White))
            bmp.SetPixel(x, 1, Color.White)
        Next
        Return bmp
    End Function

    ''' <summary>Shows the image in a new PreviewForm and lets it paint.</summary>
    Function Open(ByVal img As Image) As PreviewForm
        Dim frm As New PreviewForm
        frm.picPreview.Image = img
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Where an image of that size stands centred in the panel.</summary>
    Function Centred(ByVal frm As PreviewForm, ByVal width As Integer, ByVal height As Integer) As Point
        Return New Point((frm.pnlImageContainer.Width - width) \ 2, (frm.pnlImageContainer.Height - height) \ 2)
    End Function

    ''' <summary>Where the red pixel of the shown image is now.</summary>
    Function RedAt(ByVal frm As PreviewForm) As Point
        Dim bmp As Bitmap = frm.picPreview.Image
        For x As Integer = 0 To bmp.Width - 1
            For y As Integer = 0 To bmp.Height - 1
                If bmp.GetPixel(x, y).ToArgb() = Color.Red.ToArgb() Then Return New Point(x, y)
            Next
        Next
        Return New Point(-1, -1)
    End Function

    ''' <summary>
    ''' Runs click; each modal window that it opens is handed in turn to the next answer, which
    ''' must close it. One more than the answers is closed and fails the test.
    ''' </summary>
    Sub Answer(ByVal click As Action, ByVal ParamArray answers As Action(Of Form)())
        Dim answered As Integer = 0
        Dim modal As Form = Nothing
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                    If top.Modal AndAlso top IsNot modal Then
                        modal = top
                        answered += 1
                        If answered <= answers.Length Then answers(answered - 1)(top) Else top.Close()
                    End If
                End Sub
            timer.Start()
            click()
        End Using
        Assert.Equal(answers.Length, answered)
    End Sub

    ''' <summary>Types the file name into the save dialog and accepts it.</summary>
    Function SaveAs(ByVal fileName As String) As Action(Of Form)
        Return Sub(dialog)
                   FindFileNameBox(dialog).Text = fileName
                   dialog.AcceptButton.PerformClick()
               End Sub
    End Function

    Private Function FindFileNameBox(ByVal parent As Control) As ComboBox
        For Each c As Control In parent.Controls
            Dim box = TryCast(c, ComboBox)
            If box IsNot Nothing AndAlso box.DropDownStyle = ComboBoxStyle.DropDown Then Return box
            box = FindFileNameBox(c)
            If box IsNot Nothing Then Return box
        Next
        Return Nothing
    End Function

    ''' <summary>Closes a shown message box and gives its text.</summary>
    Function CloseMessage(ByVal box As Form) As String
        box.Close()
        Return box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
    End Function

End Module
