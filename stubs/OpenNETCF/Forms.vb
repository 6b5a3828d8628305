' Replacement for the OpenNETCF Smart Device Framework's controls and application path, on
' System.Windows.Forms.
Namespace OpenNETCF.Drawing

    ' The values are System.Drawing.ContentAlignment's.
    Public Enum ContentAlignment
        MiddleCenter = System.Drawing.ContentAlignment.MiddleCenter
    End Enum

End Namespace

Namespace OpenNETCF.Windows.Forms

    Public Class ButtonEx
        Inherits Button

        Private normalBackColor As System.Drawing.Color

        ' The back color while the button is pressed.
        Public Property ActiveBackColor As System.Drawing.Color
        ''' <summary>
        ''' TransparentImage is only stored in this stub and never read, so images draw unchanged,
        ''' unlike OpenNETCF's ButtonEx, which uses it to draw the image with its background color
        ''' made transparent.
        ''' </summary>
        Public Property TransparentImage As Boolean

        Public Shadows Property ImageAlign As OpenNETCF.Drawing.ContentAlignment
            Get
                Return MyBase.ImageAlign
            End Get
            Set(ByVal value As OpenNETCF.Drawing.ContentAlignment)
                MyBase.ImageAlign = value
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            normalBackColor = BackColor
            BackColor = ActiveBackColor
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            BackColor = normalBackColor
            MyBase.OnMouseUp(e)
        End Sub
    End Class

    Public Class LinkLabelLinkClickedEventArgs
        Inherits EventArgs
    End Class

    ' A label that raises LinkClicked when it is clicked.
    Public Class LinkLabel
        Inherits Label

        Public Event LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)

        Public Sub New()
            ForeColor = System.Drawing.Color.Blue
            Cursor = Cursors.Hand
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent LinkClicked(Me, New LinkLabelLinkClickedEventArgs())
        End Sub
    End Class

    Public Class ApplicationEx
        ' The program's folder, without a closing separator.
        Public Shared ReadOnly Property StartupPath As String
            Get
                Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar)
            End Get
        End Property
    End Class

End Namespace
