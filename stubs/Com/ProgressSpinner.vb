' Stand-in for the CNSpinner control (CNSpinner.ProgressSpinner), the turning wait symbol on
' frmWait. A PictureBox that shows the image given in LoadGIFImage, scaled into its size;
' WinForms plays an animated GIF's frames by itself. frmWait's designer sets LoadGIFImage,
' Location, Margin, Name, Size and TabIndex; frmWait calls Start on Load and Stop on Closing.
Imports System.Drawing
Imports System.Windows.Forms

Namespace CNSpinner

    Public Class ProgressSpinner
        Inherits PictureBox

        Private _image As Image

        Public Sub New()
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub

        ''' <summary>The spinner's picture (an animated GIF turns while it is shown).</summary>
        Public Property LoadGIFImage As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                Image = value
            End Set
        End Property

        ''' <summary>Shows the picture.</summary>
        Public Sub Start()
            Image = _image
            Visible = True
        End Sub

        ''' <summary>Takes the picture away, which also ends a GIF's animation.</summary>
        Public Sub [Stop]()
            Image = Nothing
        End Sub

    End Class

End Namespace
