' Stand-in for the outside library Spire.Pdf (prints PDF files to a printer device; not served by any registry here): only the members Brisazo calls, so that its code runs.
Imports System.IO

Namespace Global.Spire.Pdf

    Public Class PdfDocument
        Public ReadOnly Property PrintDocument As New PdfPrintDocument

        Public Sub LoadFromFile(fileName As String)
            If Not File.Exists(fileName) Then Throw New FileNotFoundException("PDF file not found.", fileName)
        End Sub
    End Class

    Public Class PdfPrintDocument
        ''' <summary>There is no printer here, so nothing is sent.</summary>
        Public Sub Print()
        End Sub
    End Class

End Namespace
