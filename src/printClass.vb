''' <summary>
''' Draws text, rules and fixed page layouts onto a System.Drawing Graphics surface, and picks a
''' printer paper size by name. Each drawing method keeps no state between calls: it takes the
''' Graphics plus pixel coordinates, builds its own rectangles, fonts and StringFormat, and draws
''' straight away. Callers therefore choose where things land on the page and in what order they are
''' laid down. PapperSizeSetting works on its own: it maps a short size name to a PaperKind and
''' searches the printer's size list for it. Colour, style and alignment arrive as plain strings
''' compared against fixed literals, so a spelling that matches none takes each method's fallback or
''' draws nothing.
''' </summary>
Public Class printClass


    ''' <summary>
    ''' Thin wrapper that always uses a 1-pixel black pen, so every rule drawn through it looks the
    ''' same.
    ''' </summary>
    Public Sub Drline(ByVal oGraphics As System.Drawing.Graphics, ByVal x As Integer, ByVal y As Integer, ByVal x1 As Integer, ByVal y1 As Integer)
        oGraphics.DrawLine(Pens.Black, x, y, x1, y1)
    End Sub

    ''' <summary>
    ''' Text is laid out inside the given rectangle, so it wraps to recw and is clipped by rech.
    ''' Colour names need a capital first letter ("Blue") while alignment names are lowercase
    ''' ("center").
    ''' </summary>
    Public Sub WriteString(oGraphics As System.Drawing.Graphics, recx As Integer, recy As Integer, recw As Integer, rech As Integer, fname As String, fsize As Integer, fstyle As String, stralign As String, strtowrite As String, Optional ByVal clr As String = "black")
        Dim Rect As New Rectangle(recx, recy, recw, rech)
        Dim Font As Font
        ' Only "b" gives bold; any other fstyle, including italic-like values, draws regular text.
        If fstyle = "b" Then
            Font = New Font(fname, fsize, FontStyle.Bold, GraphicsUnit.Point)
        Else
            Font = New Font(fname, fsize, FontStyle.Regular, GraphicsUnit.Point)
        End If
        ' An unrecognised alignment falls through to Near, the same as "left".
        Dim Format As New StringFormat()
        If stralign = "left" Then
            Format.Alignment = StringAlignment.Near
        ElseIf stralign = "center" Then
            Format.Alignment = StringAlignment.Center
        ElseIf stralign = "right" Then
            Format.Alignment = StringAlignment.Far
        Else
            Format.Alignment = StringAlignment.Near
        End If

        ' Any colour not listed, including the default "black" in lowercase, reaches the Else
        ' branch and draws black.
        If clr = "Blue" Then
            oGraphics.DrawString(strtowrite, Font, Brushes.Blue, Rect, Format)
        ElseIf clr = "Red" Then
            oGraphics.DrawString(strtowrite, Font, Brushes.Red, Rect, Format)
        ElseIf clr = "Brown" Then
            oGraphics.DrawString(strtowrite, Font, Brushes.Brown, Rect, Format)
        ElseIf clr = "Green" Then
            oGraphics.DrawString(strtowrite, Font, Brushes.Green, Rect, Format)
        Else
            oGraphics.DrawString(strtowrite, Font, Brushes.Black, Rect, Format)
        End If
        ' The font and format are created per call, so they are released here once the text is
        ' drawn.
        Font.Dispose()
        Format.Dispose()

    End Sub

    ''' <summary>
    ''' PrintDocument1 is late-bound, so any object exposing PrinterSettings.PaperSizes works.
    ''' Anything else fails at run time, not at compile time.
    ''' </summary>
    Public Function PapperSizeSetting(PrintDocument1 As Object, ps As String) As Drawing.Printing.PaperSize
        ' An unmatched ps leaves pk at its zero value, PaperKind.Custom, so the loop then takes
        ' the first size whose Kind is Custom.
        Dim pk As Drawing.Printing.PaperKind
        If ps = "A4" Then
            pk = Drawing.Printing.PaperKind.A4
        ElseIf ps = "legal" Then
            pk = Drawing.Printing.PaperKind.Legal
        ElseIf ps = "A5" Then
            pk = Drawing.Printing.PaperKind.A5
        ElseIf ps = "A3" Then
            pk = Drawing.Printing.PaperKind.A3
        ElseIf ps = "letter" Then
            pk = Drawing.Printing.PaperKind.Letter
        ElseIf ps = "envelope" Then
            pk = Drawing.Printing.PaperKind.A6Rotated
        ElseIf ps = "custom" Then
            pk = Drawing.Printing.PaperKind.C65Envelope
        End If
        ' Returned unchanged when no printer size matches by kind or by name.
        Dim pSize As New Drawing.Printing.PaperSize
        ' The first match wins and the search stops. For example, with ps = "A4", an entry named
        ' "A4" is taken even if an earlier entry has a different kind.
        For i As Integer = 0 To PrintDocument1.PrinterSettings.PaperSizes.Count - 1
            ' Mono's CUPS sizes come with Kind Custom, so a size is also known by its name ("A4").
            If PrintDocument1.PrinterSettings.PaperSizes(i).Kind = pk OrElse PrintDocument1.PrinterSettings.PaperSizes(i).PaperName = ps Then
                pSize = PrintDocument1.PrinterSettings.PaperSizes(i)
                Exit For
            End If
        Next
        Return pSize
    End Function
    ''' <summary>
    ''' Three centred lines stack down from y: the title at y, the address at y+30 and a third line
    ''' at y+50. All of them are skipped unless clr is exactly "Black" or "Blue".
    ''' </summary>
    Public Function Heading(oGraphics As Graphics, x As Integer, y As Integer, w As Integer, h As Integer, fs As Integer, Optional ByVal clr As String = "Black", Optional ByVal address As String = "") As Rectangle
        Dim Rect = New Rectangle(x, y, w, h)
        Dim stf = New StringFormat()
        stf.Alignment = StringAlignment.Center
        ' The size is capped at 18 points, so fs = 24 draws at 18, while smaller sizes pass
        ' through unchanged.
        If fs > 18 Then fs = 18
        Dim head As New Font("Akkurat Mono", fs, FontStyle.Bold, GraphicsUnit.Point)
        If clr = "Black" Then
            oGraphics.DrawString("Harbourview Staff Credit Union", head, Brushes.Black, Rect, stf)
        ElseIf clr = "Blue" Then
            oGraphics.DrawString("Harbourview Staff Credit Union", head, Brushes.Blue, Rect, stf)
        End If

        ' The address uses the same capped size as the title but a different font face.
        head = New Font("AnjaliOldLipi", fs, FontStyle.Bold, GraphicsUnit.Point)
        Rect = New Rectangle(x, y + 30, w, h)
        stf.Alignment = StringAlignment.Center
        If clr = "Black" Then
            oGraphics.DrawString(address, head, Brushes.Black, Rect, stf)
        ElseIf clr = "Blue" Then
            oGraphics.DrawString(address, head, Brushes.Blue, Rect, stf)
        End If
        ' The last line is fixed at 10 points whatever fs was.
        fs = 10
        head = New Font("AnjaliOldLipi", fs, FontStyle.Bold, GraphicsUnit.Point)
        Rect = New Rectangle(x, y + 50, w, h)
        stf.Alignment = StringAlignment.Center
        If clr = "Black" Then
            oGraphics.DrawString("", head, Brushes.Black, Rect, stf)
        ElseIf clr = "Blue" Then
            oGraphics.DrawString("", head, Brushes.Blue, Rect, stf)
        End If

    End Function

    ''' <summary>
    ''' Same three-row layout as Heading, except that the first row is the caller's SubHead and
    ''' "Red" is also accepted for that row. The second row is a fixed address that only Black or
    ''' Blue draws.
    ''' </summary>
    Public Function SubHeading(oGraphics As Graphics, x As Integer, y As Integer, w As Integer, h As Integer, fs As Integer, ByVal SubHead As String, Optional ByVal clr As String = "Black") As Rectangle
        Dim Rect = New Rectangle(x, y, w, h)
        Dim stf = New StringFormat()
        stf.Alignment = StringAlignment.Center
        If fs > 18 Then fs = 18
        Dim head As New Font("AnjaliOldLipi", fs, FontStyle.Regular, GraphicsUnit.Point)
        If clr = "Black" Then
            oGraphics.DrawString(SubHead, head, Brushes.Black, Rect, stf)
        ElseIf clr = "Blue" Then
            oGraphics.DrawString(SubHead, head, Brushes.Blue, Rect, stf)
        ElseIf clr = "Red" Then
            oGraphics.DrawString(SubHead, head, Brushes.Red, Rect, stf)
        End If

        ' From here on, Red draws nothing, because only Black and Blue are handled below.
        head = New Font("AnjaliOldLipi", fs, FontStyle.Bold, GraphicsUnit.Point)
        Rect = New Rectangle(x, y + 30, w, h)
        stf.Alignment = StringAlignment.Center
        If clr = "Black" Then
            oGraphics.DrawString("No 12,Sample Street,Example City-000000 ", head, Brushes.Black, Rect, stf)
        ElseIf clr = "Blue" Then
            oGraphics.DrawString("No 12,Sample Street,Example City-000000 ", head, Brushes.Blue, Rect, stf)
        End If
        fs = 10
        head = New Font("AnjaliOldLipi", fs, FontStyle.Bold, GraphicsUnit.Point)
        Rect = New Rectangle(x, y + 50, w, h)
        stf.Alignment = StringAlignment.Center
        If clr = "Black" Then
            oGraphics.DrawString("", head, Brushes.Black, Rect, stf)
        ElseIf clr = "Blue" Then
            oGraphics.DrawString("", head, Brushes.Blue, Rect, stf)
        End If

    End Function
    ''' <summary>
    ''' Single centred row at the capped size. The text is a local empty string, so nothing visible
    ''' is drawn.
    ''' </summary>
    Public Function Bill_Heading(oGraphics As Graphics, x As Integer, y As Integer, w As Integer, h As Integer, fs As Integer, Optional ByVal clr As String = "Black") As Rectangle
        Dim Rect = New Rectangle(x, y, w, h)
        Dim stf = New StringFormat()
        stf.Alignment = StringAlignment.Center
        Dim txt As String = ""
        If fs > 18 Then fs = 18
        Dim head As New Font("AnjaliOldLipi", fs, FontStyle.Bold, GraphicsUnit.Point)
        If clr = "Black" Then
            oGraphics.DrawString(txt, head, Brushes.Black, Rect, stf)
        ElseIf clr = "Blue" Then
            oGraphics.DrawString(txt, head, Brushes.Blue, Rect, stf)
        End If
    End Function

    ''' <summary>
    ''' The box is fixed at 700 by 30 pixels from (x, y), and the date comes from the clock at draw
    ''' time in day-month-year order.
    ''' </summary>
    Public Sub Footer(ByVal oGraphics As System.Drawing.Graphics, x As Integer, y As Integer)
        Dim Rect = New Rectangle(x, y, 700, 30)
        Dim stf = New StringFormat()
        stf.Alignment = StringAlignment.Near
        Dim head As New Font("AnjaliOldLipi", 8, FontStyle.Italic, GraphicsUnit.Point)
        oGraphics.DrawString("Printed on " & Format(Now, "dd-MM-yyyy") & "   Powered by Northwind Softworks,Example City,Ph:0000000000", head, Brushes.Black, Rect, stf)
    End Sub
    ''' <summary>
    ''' Both captions share one rectangle: Near puts the first at its left edge and Far puts the
    ''' second at its right edge, giving two signature labels on one row.
    ''' </summary>
    Public Function Footer2(ByVal oGraphics As System.Drawing.Graphics, x As Integer, y As Integer, w As Integer, h As Integer, fs As Integer) As Rectangle
        Dim Rect = New Rectangle(x, y, w, h)
        Dim head As New Font("AnjaliOldLipi", fs, FontStyle.Bold, GraphicsUnit.Point)
        Dim stf1 = New StringFormat
        stf1.Alignment = StringAlignment.Near
        oGraphics.DrawString("Clerk/Secretary", head, Brushes.Black, Rect, stf1)
        ' Only the alignment changes, so the same StringFormat instance is reused for the
        ' right-hand caption.
        stf1.Alignment = StringAlignment.Far
        oGraphics.DrawString("Clerk/Executive Officer", head, Brushes.Black, Rect, stf1)
    End Function
    ''' <summary>
    ''' With x = 50 and y = 1000, the rule runs from (0, 980) to (550, 980), and the date text sits
    ''' right-aligned in a box starting at (50, 990) that is w+100 wide.
    ''' </summary>
    Public Function footer1(ByVal oGraphics As System.Drawing.Graphics, x As Integer, y As Integer, w As Integer, h As Integer, fs As Integer) As Rectangle
        Dim pg As New printClass
        Dim Rect = New Rectangle(x, y - 10, w + 100, h)
        Dim head As New Font("AnjaliOldLipi", fs, FontStyle.Regular, GraphicsUnit.Point)
        Dim stf As New StringFormat
        stf.Alignment = StringAlignment.Far
        ' The rule is drawn 10 pixels above the text box, so it separates the footer from the page
        ' body.
        oGraphics.DrawLine(Pens.Black, 0, y - 20, x + 500, y - 20)
        oGraphics.DrawString("Printed on " & Now.ToString("dd/MM/yyyy-hh:mm tt") & "", head, Brushes.Black, Rect, stf)
    End Function

    ''' <summary>
    ''' Draws a boxed receipt form at fixed positions. The outer frame spans x 50 to 780 and y 50 to
    ''' 530, with header, name row, amount column, total row and signature labels inside.
    ''' </summary>
    Public Function A5_Receipt(ByVal oGraphics As System.Drawing.Graphics, ByVal payee As String, ByVal Rpt_no As Integer, ByVal Receipt_type As String, ByVal dt As Date, Optional ByVal clr As String = "Black") As Rectangle
        Dim Rect = New Rectangle(50, 60, 730, 30)
        Dim stf = New StringFormat()
        stf.Alignment = StringAlignment.Center
        Dim Rec_type As String = ""
        ' Receipt types other than "A" or "B" leave the label empty.
        If Receipt_type = "A" Then
            Rec_type = "Receipt"
        ElseIf Receipt_type = "B" Then
            Rec_type = "Miscellaneous Receipt"
        End If
        Dim head As New Font("Akkurat Mono", 14, FontStyle.Bold, GraphicsUnit.Point)
        ' Only the Blue branch draws the address, receipt label, number and date. With Black, just
        ' the title is drawn and head stays at 14 points for the rest of the form.
        If clr = "Black" Then
            oGraphics.DrawString("Harbourview Staff Credit Union", head, Brushes.Black, Rect, stf)
        ElseIf clr = "Blue" Then
            oGraphics.DrawString("Harbourview Staff Credit Union", head, Brushes.Blue, Rect, stf)

            Rect = New Rectangle(50, 100, 730, 20)
            head = New Font("Akkurat Mono", 8, FontStyle.Bold, GraphicsUnit.Point)
            oGraphics.DrawString("No. 12, SAMPLE STREET, EXAMPLE CITY, 000000", head, Brushes.Blue, Rect, stf)
            Rect = New Rectangle(50, 120, 730, 20)
            oGraphics.DrawString(Rec_type, head, Brushes.Blue, Rect, stf)


            ' The "Receipt No:" label and the centred receipt label share the row at y = 120.
            Rect = New Rectangle(50, 120, 100, 20)
            stf.Alignment = StringAlignment.Near
            oGraphics.DrawString("Receipt No:", head, Brushes.Blue, Rect, stf)

            ' The number is shown as type, then colon, then number, for example "A : 42", in red.
            Rect = New Rectangle(120, 120, 100, 20)
            oGraphics.DrawString(Receipt_type & " : " & Rpt_no, head, Brushes.Red, Rect, stf)

            Rect = New Rectangle(630, 120, 50, 20)
            stf.Alignment = StringAlignment.Near
            oGraphics.DrawString("Date:", head, Brushes.Blue, Rect, stf)

            Rect = New Rectangle(680, 120, 100, 20)
            oGraphics.DrawString(Format(dt, "dd-MM-yyy"), head, Brushes.Black, Rect, stf)

        End If
        ' The drawing below runs for every colour and uses whatever font and alignment are current
        ' at this point.
        oGraphics.DrawLine(Pens.Black, 50, 140, 780, 140)

        Rect = New Rectangle(55, 155, 500, 20)
        oGraphics.DrawString("Name: " & payee, head, Brushes.Blue, Rect, stf)
        oGraphics.DrawLine(Pens.Black, 50, 180, 780, 180)

        Rect = New Rectangle(680, 155, 100, 20)
        stf.Alignment = StringAlignment.Center
        oGraphics.DrawString("Amount", head, Brushes.Blue, Rect, stf)
        ' The vertical rule at x = 680 runs from 140 to 460, separating the Amount column from the
        ' description area down to the total row.
        oGraphics.DrawLine(Pens.Black, 680, 140, 680, 460)
        Rect = New Rectangle(630, 440, 50, 20)
        stf.Alignment = StringAlignment.Near
        oGraphics.DrawString("Total", head, Brushes.Blue, Rect, stf)
        oGraphics.DrawLine(Pens.Black, 50, 430, 780, 430)
        oGraphics.DrawLine(Pens.Black, 50, 460, 780, 460)

        Rect = New Rectangle(100, 500, 100, 20)
        stf.Alignment = StringAlignment.Near
        oGraphics.DrawString("Secretary", head, Brushes.Blue, Rect, stf)

        Rect = New Rectangle(680, 500, 100, 20)
        stf.Alignment = StringAlignment.Near
        oGraphics.DrawString("Treasurer", head, Brushes.Blue, Rect, stf)

        ' These four lines close the outer frame, matching the 50 to 780 by 50 to 530 bounds used
        ' by the inner rules.
        oGraphics.DrawLine(Pens.Black, 50, 50, 50, 530)
        oGraphics.DrawLine(Pens.Black, 50, 50, 780, 50)
        oGraphics.DrawLine(Pens.Black, 780, 50, 780, 530)
        oGraphics.DrawLine(Pens.Black, 50, 530, 780, 530)
    End Function


End Class
