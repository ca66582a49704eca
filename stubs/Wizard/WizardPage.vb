' Stand-in for ScbSoftware's WizardPage (see AdvancedWizard.vb): one page of the wizard; with Header
' True it shows HeaderTitle, SubTitle and HeaderImage in a band across its top.

Public Class WizardPage
    Inherits Panel

    Public Property HeaderTitle As String = ""
    Public Property SubTitle As String = ""
    Public Property HeaderFont As Font = New Font("Tahoma", 11.5!, FontStyle.Bold, GraphicsUnit.Pixel)
    Public Property SubTitleFont As Font = New Font("Tahoma", 11.0!, GraphicsUnit.Pixel)
    Public Property HeaderImage As Image
    Public Property HeaderImageVisible As Boolean = True
    ''' <summary>The index of the page Back returns to.</summary>
    Public Property PreviousPage As Integer

    ' The band lies over the top of the page's own controls, which the pages lay out below it.
    Private ReadOnly band As New Panel With {.Height = 64, .Visible = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}

    Public Sub New()
        Controls.Add(band)
        AddHandler band.Paint, AddressOf PaintBand
    End Sub

    Public Property Header As Boolean
        Get
            Return band.Visible
        End Get
        Set(ByVal value As Boolean)
            band.Visible = value
        End Set
    End Property

    Public Property HeaderBackgroundColor As Color
        Get
            Return band.BackColor
        End Get
        Set(ByVal value As Color)
            band.BackColor = value
        End Set
    End Property

    ''' <summary>
    ''' The header text colour, kept for the band alone: the page's own controls keep their usual
    ''' colours (Mono's list boxes would take their parent's ForeColor).
    ''' </summary>
    Public Shadows Property ForeColor As Color = SystemColors.ControlText

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        band.Width = Width
    End Sub

    Private Sub PaintBand(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim textWidth As Integer = band.Width - 24
        If HeaderImageVisible AndAlso HeaderImage IsNot Nothing Then
            e.Graphics.DrawImage(HeaderImage, band.Width - HeaderImage.Width - 8, (band.Height - HeaderImage.Height) \ 2)
            textWidth -= HeaderImage.Width + 8
        End If
        Using b As New SolidBrush(ForeColor)
            e.Graphics.DrawString(HeaderTitle, HeaderFont, b, New RectangleF(12, 10, textWidth, 20))
            e.Graphics.DrawString(SubTitle, SubTitleFont, b, New RectangleF(24, 34, textWidth - 12, 24))
        End Using
    End Sub
End Class
