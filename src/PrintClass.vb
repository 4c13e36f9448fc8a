Imports System.Drawing.Printing

''' <summary>
''' Prints a plain text on the default printer in the given Font, wrapped to the page margins and
''' over as many pages as it needs.
''' </summary>
Public Class PrintClass
    Inherits PrintDocument

    Public Font As Font
    Private strText As String
    ''' <summary>
    ''' Position in strText where the next page starts.
    ''' </summary>
    Private intCharFrom As Integer

    Public Sub New(ByVal strText As String)
        MyBase.New()
        Me.strText = strText
    End Sub

    ''' <summary>
    ''' Draws as many whole lines as fit inside the margins and asks for another page while text
    ''' is left.
    ''' </summary>
    Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
        MyBase.OnPrintPage(e)
        Dim intChars As Integer, intLines As Integer
        Dim strRest As String = strText.Substring(intCharFrom)
        Dim fmtPage As New StringFormat(StringFormatFlags.LineLimit Or StringFormatFlags.NoClip)
        ' The page is laid out in points, the unit the font is given in; the margins come in
        ' hundredths of an inch.
        e.Graphics.PageUnit = GraphicsUnit.Point
        Dim rectPage As New RectangleF(e.MarginBounds.Left * 0.72F, e.MarginBounds.Top * 0.72F, _
                                       e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)

        e.Graphics.MeasureString(strRest, Font, rectPage.Size, fmtPage, intChars, intLines)
        e.Graphics.DrawString(strRest.Substring(0, intChars), Font, Brushes.Black, rectPage, fmtPage)

        intCharFrom = intCharFrom + intChars
        e.HasMorePages = intCharFrom < strText.Length
    End Sub

End Class
