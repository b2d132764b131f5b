' Holds program-wide shared state and the print document used to print a captured image of a form.
' The Globals module creates one XMLClass and one PMPPrint when first used, and other code reaches
' them by name. PMPPrint sets a Verdana font when printing begins, draws PMPImage on a single page
' fitted to the margin width, and disposes the font when printing ends. PMPImage must therefore be
' assigned before Print is called.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Windows.Forms

Public Module Globals

    Public Const ErrorCaption As String = "PMP 2026"
    Public PMPFormDocument As PMPPrint = New PMPPrint()

    Public oXML As XMLClass = New XMLClass
    Public PreviousMessage As String = "Ready"

End Module

Public Class PMPPrint
    Inherits PrintDocument

    Private mPrintDialog As PrintDialog = New PrintDialog

    Private printFont As Font

    Private mfileToPrint As String


    Private imgWatermark As Bitmap
    Private mMemoryImage As Bitmap
    Public Watermark As Boolean = False

    Public Property FileToPrint() As String
        Get
            Return mfileToPrint
        End Get
        Set(ByVal value As String)
            ' A path that does not exist throws, and both the stored path and DocumentName keep
            ' their previous values.
            If Not System.IO.File.Exists(value) Then
                Throw New Exception("File not found.")
            Else
                mfileToPrint = value
                DocumentName = value
            End If

        End Set
    End Property

    Public Property Font() As Font
        Get
            Return printFont
        End Get
        Set(ByVal value As Font)
            printFont = value
        End Set
    End Property

    Public Property PMPPrintDialog() As PrintDialog
        Get
            ' Every read forces the default page settings back to landscape, which overrides any
            ' orientation set earlier.
            mPrintDialog.PrinterSettings.DefaultPageSettings.Landscape = True
            Return mPrintDialog
        End Get
        Set(ByVal value As PrintDialog)
            mPrintDialog = value
        End Set
    End Property

    Public Property PMPImage() As System.Drawing.Bitmap
        Get
            Return mMemoryImage
        End Get
        Set(ByVal value As System.Drawing.Bitmap)
            mMemoryImage = value
        End Set
    End Property

    Protected Overrides Sub OnBeginPrint(e As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnBeginPrint(e)

        ' This replaces whatever the Font property held, so a font assigned before printing starts
        ' is not the one used for the job.
        printFont = New Font("Verdana", 10)

    End Sub

    Protected Overrides Sub OnEndPrint(e As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnEndPrint(e)
        printFont.Dispose()
    End Sub

    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        MyBase.OnPrintPage(e)


        Dim rect As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, 0, 0)

        ' An image narrower than the margins is drawn at its own pixel size. A wider image is
        ' shrunk to the margin width, and its height is scaled by the same ratio. For example, a
        ' 1400 by 1000 image with a margin width of 700 becomes 700 by 500.
        If PMPImage.Width < e.MarginBounds.Width Then
            rect.Width = PMPImage.Width
            rect.Height = PMPImage.Height
        Else
            rect.Width = e.MarginBounds.Width
            rect.Height = (rect.Width * (PMPImage.Height / PMPImage.Width))
        End If

        e.Graphics.DrawImage(PMPImage, rect)

    End Sub

End Class
