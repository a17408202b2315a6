Imports System.IO
Imports System.Drawing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Public Class Genera_pdf
    Sub CrearPDF()
        Dim doc As New Document
        Dim path As String = "D:\\pruebapdf.pdf"
        Dim writer As PdfWriter
        Dim imagen_pdf As iTextSharp.text.Image
        Dim cb As PdfContentByte
        Dim x, y

        Dim imagen_vb As System.Drawing.Image = New System.Drawing.Bitmap("D:\\LOGOTIPO.jpg")


        ' FileMode.Create overwrites any earlier PDF at this path.
        writer = PdfWriter.GetInstance(doc, New System.IO.FileStream(path, System.IO.FileMode.Create))
        'Se abre el documento  
        doc.Open()


        'Para que mantengan el mismo tamaño en todos los documentos, 
        'En este ancla se le empiezan a dar las coordenadas a la imagen para poder cargarla

        cb = writer.DirectContent
        cb.SetColorFill(BaseColor.BLACK)

        x = 20
        y = 80
        'Se convierte la imágen cargada a formato de iTextSharp
        imagen_pdf = iTextSharp.text.Image.GetInstance(CType(New ImageConverter().ConvertTo(imagen_vb, GetType(Byte())), Byte()))
        'Las siguientes 2 líneas, se encargan de posicionarla y ponerle el tamaño
        imagen_pdf.SetAbsolutePosition(x, doc.PageSize.Height - y)
        ' The position set earlier is the image's lower-left corner, so with y = 80 and a 50-point
        ' height the logo's top edge sits 30 points below the top of the page.
        imagen_pdf.ScaleAbsolute(50, 50)
            'Se agrega la imagen al documento
            
            doc.Add(imagen_pdf)
       

        'Se cierra el documento
        doc.Close()
    End Sub
End Class
