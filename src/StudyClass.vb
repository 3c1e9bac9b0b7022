' Builds a study certificate as a PDF for one student from a StudyInfo record and the school
' details in SchoolInfo, saves it as Report.pdf in the application's startup folder, then opens
' it. The single shared method runs in a fixed order: it creates the file stream and writer, opens
' the document, adds the heading, address, admission number, title, certificate sentence, date of
' birth, issue date and signature line, and closes the document before it closes the stream and
' launches the file. Every call uses the same file name, so each report replaces the one before
' it.
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.IO
Public Class StudyClass
    ''' <summary>
    ''' Duplicate only changes the title line; all other text comes from Study and SchoolInfo.
    ''' </summary>
    Public Shared Sub StudyReport(ByVal Study As StudyInfo, ByVal Duplicate As Boolean)
        ' Create a new Document object, use PageSize.A4,
        ' left margin=50, right margin=50, topmargin=50, bottommargin=50
        Dim pdfDoc As New Document(PageSize.A4, 50, 50, 50, 50)
        ' FileMode.Create truncates any earlier Report.pdf. If another program still holds that
        ' file open, creating the stream fails before anything is written.
        ' The iTextSharp build used here leaves the stream it writes to open, so it is closed after the document.
        Dim ReportFile As New FileStream(Application.StartupPath & "\Report.pdf", FileMode.Create)
        ' The writer is bound to pdfDoc before Open is called, so everything added afterwards is
        ' written into ReportFile.
        Dim writer As PdfWriter = PdfWriter.GetInstance(pdfDoc, ReportFile)

        ' open the document for writing
        pdfDoc.Open()




        Dim Heading As New Paragraph(SchoolInfo.SchoolName, FontFactory.GetFont("Helvetica", 16, iTextSharp.text.Font.BOLD))
        ' Alignment is passed as a string here; this method uses "center", "left" and "right".
        Heading.SetAlignment("center")
        pdfDoc.Add(Heading)

        Dim Address As New Paragraph(SchoolInfo.Address1 & ", " & SchoolInfo.Address2 & "," & SchoolInfo.City & ", " & SchoolInfo.PhoneNo, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Address.SetAlignment("center")
        pdfDoc.Add(Address)
        ' A single space in a 5 point font acts as a small spacer. The empty paragraph after it,
        ' with SpacingAfter of 17 points, opens a gap before the next block, and the same pair
        ' repeats further down.
        pdfDoc.Add(New Phrase(" ", FontFactory.GetFont("Helvetica", 5, iTextSharp.text.Font.NORMAL)))
        Dim Leading As Paragraph = New Paragraph("", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Leading.SpacingAfter = 17
        pdfDoc.Add(Leading)

        Dim Sl As New Paragraph("Admission No: " & Study.RegisterNo, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
        Sl.SetAlignment("left")
        Sl.SpacingAfter = 10
        pdfDoc.Add(Sl)

        ' With Duplicate True the title reads "STUDY CERTIFICATE (Duplicate)"; otherwise it is
        ' just "STUDY CERTIFICATE".
        Dim Heading0 As New Paragraph(If(Duplicate, "STUDY CERTIFICATE (Duplicate)", "STUDY CERTIFICATE"), FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
        Heading0.SetAlignment("center")
        pdfDoc.Add(Heading0)

        pdfDoc.Add(New Phrase(" ", FontFactory.GetFont("Helvetica", 5, iTextSharp.text.Font.NORMAL)))
        Leading = New Paragraph("", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Leading.SpacingAfter = 17
        pdfDoc.Add(Leading)
        ' The chunks alternate normal fixed wording with bold student fields, so the name,
        ' father's name, classes and years stand out inside one sentence.
        Dim text1 As Chunk = New Chunk("This is certify that Mr/Miss ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Dim text2 As Chunk = New Chunk(Study.Name, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
        Dim text3 As Chunk = New Chunk(" S/o Sri ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Dim text4 As Chunk = New Chunk(Study.FatherName, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
        Dim text5 As Chunk = New Chunk(" was a student of this School and studied classes from  ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Dim text6 As Chunk = New Chunk(Study.joinedcls, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
        Dim text7 As Chunk = New Chunk(" to ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Dim text8 As Chunk = New Chunk(Study.lastcls, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
        Dim text9 As Chunk = New Chunk(" during the year from ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Dim text10 As Chunk = New Chunk(Study.jaca, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
        Dim text11 As Chunk = New Chunk(" to ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Dim text12 As Chunk = New Chunk(Study.lastaca, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
        ' Add all objects to the page
        pdfDoc.Add(New Phrase(text1))
        pdfDoc.Add(New Phrase(text2))
        pdfDoc.Add(New Phrase(text3))
        pdfDoc.Add(New Phrase(text4))
        pdfDoc.Add(New Phrase(text5))
        pdfDoc.Add(New Phrase(text6))
        pdfDoc.Add(New Phrase(text7))
        pdfDoc.Add(New Phrase(text8))
        pdfDoc.Add(New Phrase(text9))
        pdfDoc.Add(New Phrase(text10))
        pdfDoc.Add(New Phrase(text11))
        pdfDoc.Add(New Phrase(text12))
        ' Phrases added straight to the document run on along the current line instead of each
        ' starting a paragraph, so the twelve chunks read as one wrapped sentence; this spacer and
        ' the empty paragraph below close it.
        pdfDoc.Add(New Phrase(" ", FontFactory.GetFont("Helvetica", 5, iTextSharp.text.Font.NORMAL)))


        Leading = New Paragraph("", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Leading.SpacingAfter = 17
        pdfDoc.Add(Leading)

        text1 = New Chunk("His/Her date of birth as per our Office records is ", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        ' The date of birth follows the fixed wording on the same line in bold, like the fields
        ' above.
        text2 = New Chunk(Study.DOB, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
        ' Add all objects to the page
        pdfDoc.Add(New Phrase(text1))

        pdfDoc.Add(New Phrase(text2))

        Leading = New Paragraph("", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Leading.SpacingAfter = 17
        pdfDoc.Add(Leading)

        Dim Date0 As New Paragraph("DATE", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.NORMAL))
        Date0.SetAlignment("left")

        pdfDoc.Add(Date0)

        ' The issue date goes bold on its own line under the DATE label, with 10 points of space
        ' before the right-aligned PRINCIPAL line.
        Sl = New Paragraph(Study.issdt, FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
        Sl.SetAlignment("left")
        Sl.SpacingAfter = 10
        pdfDoc.Add(Sl)
        Dim ib As New Paragraph("PRINCIPAL", FontFactory.GetFont("Helvetica", 10, iTextSharp.text.Font.BOLD))
        ib.SetAlignment("right")
        pdfDoc.Add(ib)

        ' Closing the document finishes writing the PDF, and only then is the stream closed, so
        ' the file is complete before it is launched.
        pdfDoc.Close()
        ReportFile.Close()

        ' Opens Report.pdf with whatever program the system associates with PDF files.
        System.Diagnostics.Process.Start(Application.StartupPath & "\Report.pdf")
    End Sub
End Class
