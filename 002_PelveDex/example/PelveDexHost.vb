Imports Microsoft.Office.Interop.Excel

''' <summary>
''' Does the host's part for the PelveDex add-in, as Excel and its add-in loader do: makes the
''' (stand-in) Excel application with one empty workbook, loads PelveDex.AddinModule into it, shows
''' the module's ribbon buttons in a small window (a click presses the button), and when that
''' window is closed unloads the module and writes every sheet of the workbook to standard output:
''' one line a sheet (name, position, tab colour) and one line a cell with a value (address,
''' value, fill, bold, font, and the cell's note, if any).
''' </summary>
Module PelveDexHost

    <STAThread>
    Sub Main()
        System.Windows.Forms.Application.EnableVisualStyles()
        Dim excel As New Microsoft.Office.Interop.Excel.Application
        excel.Workbooks.Add()
        Dim addin As New PelveDex.AddinModule
        excel.COMAddIns.Add(New COMAddIn With {.Description = addin.AddinName, .ProgId = "PelveDex.AddinModule", .Connect = True})
        addin.Connect(excel)

        Dim ribbon As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoSize = True, .Padding = New Padding(8)}
        For Each ribbonButton In addin.RibbonButtons()
            Dim button As New Button With {.Text = ribbonButton.Caption, .AutoSize = True, .Name = ribbonButton.Id}
            AddHandler button.Click, Sub() ribbonButton.PerformClick()
            ribbon.Controls.Add(button)
        Next
        Dim window As New Form With {.Text = "Excel · " & addin.AddinName, .AutoSize = True,
                                     .AutoSizeMode = AutoSizeMode.GrowAndShrink, .StartPosition = FormStartPosition.CenterScreen}
        window.Controls.Add(ribbon)
        System.Windows.Forms.Application.Run(window)

        addin.Disconnect()
        For Each book As Workbook In excel.Workbooks
            Dim position = 0
            For Each sheet As Worksheet In book.Sheets
                position += 1
                Console.WriteLine(sheet.Name & vbTab & "Blatt " & position & vbTab & "Register " & If(TypeOf sheet.Tab.Color Is Boolean, "-", Html(sheet.Tab.Color)))
                For Each cell As Range In sheet.UsedRange
                    If cell.Value Is Nothing OrElse CStr(cell.Value) = "" Then Continue For
                    Console.WriteLine(sheet.Name & "!" & cell.Address & vbTab & CStr(cell.Value).Replace(vbLf, " ") & vbTab & Fill(cell) & vbTab & If(CBool(cell.Font.Bold), "fett", "normal") &
                                      vbTab & cell.Font.Name & " " & CStr(cell.Font.Size) & If(CBool(cell.Font.Italic), " kursiv", "") & If(CBool(cell.Font.Underline), " unterstrichen", "") & " " & Html(cell.Font.Color) &
                                      If(cell.Comment Is Nothing, "", vbTab & "Notiz: " & cell.Comment.Text().Replace(vbLf, " ")))
                Next
            Next
        Next
    End Sub

    ''' <summary>A cell's fill: "-" for none, #RRGGBB, or a gradient between theme colours.</summary>
    Private Function Fill(cell As Range) As String
        Select Case CInt(cell.Interior.Pattern)
            Case XlPattern.xlPatternNone
                Return "-"
            Case XlPattern.xlPatternLinearGradient
                Return "Verlauf " & String.Join("-", cell.Interior.Gradient.ColorStops.Cast(Of ColorStop).Select(Function(s) "Design" & s.ThemeColor))
            Case Else
                Return Html(cell.Interior.Color)
        End Select
    End Function

    ''' <summary>An OLE colour as #RRGGBB.</summary>
    Private Function Html(oleColor As Object) As String
        Dim c = ColorTranslator.FromOle(CInt(oleColor))
        Return "#" & c.R.ToString("X2") & c.G.ToString("X2") & c.B.ToString("X2")
    End Function

End Module
