' Stand-in over Mono's System.Drawing.Printing.PrintDocument, which the program's forms create by
' this name (stockMN.PrintDocument comes before the imported one). Mono's print Graphics places
' text in points while it draws lines and boxes in the page unit, hundredths of an inch, so each
' string lands at 100/72 of its place and the right part of a page falls off it. Drawing in points
' scaled to hundredths puts both where the code means them; text comes out at 72% of its size.
Public Class PrintDocument
    Inherits System.Drawing.Printing.PrintDocument

    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        e.Graphics.PageUnit = GraphicsUnit.Point
        e.Graphics.ScaleTransform(0.72F, 0.72F)
        MyBase.OnPrintPage(e)
    End Sub
End Class
