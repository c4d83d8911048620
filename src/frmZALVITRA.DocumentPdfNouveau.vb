' Starts a PDF list of acts for one commune by creating an A4 document bound to a new file,
' setting encryption and metadata, opening it, and writing a logo and a centred notice about
' volunteer-made data. The opened document goes back through the ByRef argument so later code can
' append to it, and the Boolean result tells whether setup succeeded.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO


Partial Public Class frmZALVITRA
    Inherits System.Windows.Forms.Form

#Region "Declaration des variables Pdf"
    'Déclaration des variables PDF

#End Region
#Region "Création des documents pdf"
    Private Function CreeDocumentPdf_new(ByRef Doc As Document, ByVal nomfic As String, ByVal type_acte As String, ByVal nomcommuneinsee As String) As Boolean
        'création du document :
        Dim fs As System.IO.FileStream = Nothing

        ' Set first so that only the Catch branch can turn the result to False.
        CreeDocumentPdf_new = True                  ' Tout fonctionne bien

        Doc.Add(New iTextSharp.text.Chunk("chunk chunk COURIER", New iTextSharp.text.Font(iTextSharp.text.Font.COURIER, 15, iTextSharp.text.Font.UNDERLINE, iTextSharp.text.BaseColor.ORANGE)))
        Doc.Add(New iTextSharp.text.Phrase("Phrase phrase", 0))

        Dim margeGauche As Single = 10
        Dim margeDroite As Single = 10
        Dim margeHaut As Single = 10
        Dim margeBas As Single = 10

        Try
            ' Replaces the caller's Doc through ByRef, with 10-point margins on every side.
            Doc = New Document(PageSize.A4, margeGauche, margeDroite, margeHaut, margeBas)
            fs = New System.IO.FileStream(nomfic, FileMode.Create)
            Dim writer As PdfWriter = PdfWriter.GetInstance(Doc, fs)

            writer.SetEncryption(True, Nothing, Nothing, 0)
            Doc.AddTitle("Commune/paroisse de " & nomcommuneinsee)
            Doc.AddAuthor("Paul Lemaire")
            Doc.AddCreator("Velralio")
            Doc.AddSubject("Liste des actes de type " & type_acte)

            ' Keywords begin with the first five characters and the text after the first hyphen,
            ' e.g. "12345-Ville" gives "12345,Ville,"; with no hyphen IndexOf returns -1 so the
            ' whole string is used, and under five characters Substring throws into the Catch.
            ChaineZALVITRA = nomcommuneinsee.Substring(0, 5) & ","
            ChaineZALVITRA = ChaineZALVITRA & nomcommuneinsee.Substring(nomcommuneinsee.IndexOf("-") + 1) & ","
            ChaineZALVITRA = ChaineZALVITRA & "Velralio, généalogie, SaisieActe, Creuse, Dépouillement, Lemaire"

            Doc.AddKeywords(ChaineZALVITRA)
            Doc.AddProducer()
            Doc.Open()

            Dim Logo As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(sDirResources & "\Mivetor.jpg")

            Logo.ScalePercent(56, 56)
            ' Coordinates are points from the bottom-left corner, so y 725 sits near the top of
            ' the 842-point A4 page.
            Logo.SetAbsolutePosition(10, 725)

            Doc.Add(Logo)
            ' Fourteen blank lines with 9-point leading push the text flow about 126 points down,
            ' from y 832 to about 706, below the logo's bottom edge at y 725.
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))

            Dim p1 As New Paragraph(9, "Les données présentes sur ce site sont le fruit du travail de nombreux bénévoles.", Font_Gras)
            p1.Alignment = Element.ALIGN_CENTER

            Doc.Add(p1)

            Dim p2 As New Paragraph(9, "Il est interdit de faire un usage commercial de ces données ou de les redistribuer sur CD ou tout autre support.", Font_Gras)
            p2.Alignment = Element.ALIGN_CENTER
            Doc.Add(p2)

            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))
            Doc.Add(New Paragraph(9, " ", Font_Normal))

        Catch e As Exception
            ' Any failure, such as a missing logo file, lands here and makes the function return
            ' False.
            MsgBox("Erreur sur le fichier Pdf" & e.Message)
            CreeDocumentPdf_new = False           'il y a eu une erreur
        End Try

    End Function
#End Region

End Class
