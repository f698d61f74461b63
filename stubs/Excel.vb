' Stand-in for Microsoft Excel (the host program the real code drives by COM, ProgId
' "Excel.Application"): it keeps in memory what the code writes in each sheet (every Range made by
' Range/Cells/Rows, in creation order, with value and format, and the placed pictures), and when
' Application.Visible becomes True it prints the sheets as text on standard output.
' Addresses are never parsed or validated: they are recorded exactly as given.
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Core
    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
        msoCTrue = 1
    End Enum
End Namespace

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlLineStyle
        xlContinuous = 1
        xlDash = -4115
        xlDot = -4118
        xlDouble = -4119
        xlLineStyleNone = -4142
    End Enum

    <ComVisible(True), ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks()
        Private _visible As Boolean
        ''' <summary>Impostata a True stampa i fogli su Console.Out (letta al momento).</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Not value Then Return
                Dim out = Console.Out
                For Each wb In Workbooks.Lista
                    For Each ws In wb.Worksheets.Lista
                        out.WriteLine("--- Excel (stand-in): " & wb.Name & " / " & ws.Name & " ---")
                        For Each voce In ws.Voci
                            Dim riga As String = voce.ToString()
                            If riga IsNot Nothing Then out.WriteLine(riga)
                        Next
                    Next
                Next
            End Set
        End Property
    End Class

    Public Class Workbooks
        Friend ReadOnly Lista As New List(Of Workbook)
        Public Function Add() As Workbook
            Dim wb As New Workbook("Cartel" & (Lista.Count + 1))
            Lista.Add(wb)
            Return wb
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Name As String
        Public ReadOnly Property Worksheets As New Sheets()
        Friend Sub New(nome As String)
            Name = nome
            ' Every new workbook gets exactly one sheet here, while Excel creates as many as its
            ' SheetsInNewWorkbook setting says.
            Worksheets.Lista.Add(New Worksheet("Foglio1"))
        End Sub
    End Class

    ''' <summary>Fogli della cartella; Item (proprietà predefinita) parte da 1.</summary>
    Public Class Sheets
        Friend ReadOnly Lista As New List(Of Worksheet)
        Default Public ReadOnly Property Item(index As Integer) As Worksheet
            Get
                Return Lista(index - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public Property Name As String
        Public ReadOnly Property Shapes As Shapes
        Friend ReadOnly Voci As New List(Of Object)             ' Range e Shape, in ordine
        Private ReadOnly _ranges As New Dictionary(Of String, Range)
        Friend Sub New(nome As String)
            Name = nome
            Shapes = New Shapes(Me)
        End Sub
        Public ReadOnly Property Range(cell1 As Object, Optional cell2 As Object = Nothing) As Range
            Get
                Return Trova(If(cell2 Is Nothing, Testo(cell1), Testo(cell1) & ":" & Testo(cell2)))
            End Get
        End Property
        Public ReadOnly Property Cells(row As Integer, column As Integer) As Range
            Get
                Dim lettere As String = ""
                ' No range check: a column of 0 or less gives an address with no letters, and row
                ' 0 is accepted, where Excel raises an error.
                Do While column > 0
                    lettere = ChrW(AscW("A"c) + (column - 1) Mod 26) & lettere
                    column = (column - 1) \ 26
                Loop
                Return Trova(lettere & row)
            End Get
        End Property
        Public ReadOnly Property Rows(row As Integer) As Range
            Get
                Return Trova(row & ":" & row)
            End Get
        End Property
        ' Lo stesso indirizzo dà lo stesso Range (come in Excel, sono le stesse celle).
        Private Function Trova(indirizzo As String) As Range
            Dim r As Range = Nothing
            ' Matching is by exact string, so "a1", "$A$1" and "A1" become three separate Range
            ' objects, unlike Excel, where they are the same cell.
            If Not _ranges.TryGetValue(indirizzo, r) Then
                r = New Range(indirizzo)
                _ranges.Add(indirizzo, r)
                Voci.Add(r)
            End If
            Return r
        End Function
        Private Shared Function Testo(x As Object) As String
            If TypeOf x Is Range Then Return DirectCast(x, Range).Address
            Return Convert.ToString(x, CultureInfo.InvariantCulture)
        End Function
    End Class

    Public Class Range
        Public ReadOnly Property Address As String
        Public ReadOnly Property Font As New Font()
        Public ReadOnly Property Interior As New Interior()
        Public ReadOnly Property Borders As New Borders()
        Public Value, RowHeight As Object
        Public PageBreak, MergeCells As Boolean
        Friend Sub New(indirizzo As String)
            Address = indirizzo
        End Sub
        Public Sub Merge()
            ' Only sets the flag: values in the other cells are kept, while Excel merges the area
            ' and keeps just the upper-left value.
            MergeCells = True
        End Sub
        ''' <summary>"A00001:B00001 = testo [bold, 12pt, colore 37, bordo]"; Nothing se vuoto.</summary>
        Public Overrides Function ToString() As String
            Dim f As New List(Of String)
            If Font.Bold IsNot Nothing AndAlso CBool(Font.Bold) Then f.Add("bold")
            If Font.Size IsNot Nothing Then f.Add(Inv(Font.Size) & "pt")
            If Interior.ColorIndex IsNot Nothing Then f.Add("colore " & Inv(Interior.ColorIndex))
            If Borders.LineStyle IsNot Nothing AndAlso CInt(Borders.LineStyle) <> XlLineStyle.xlLineStyleNone Then
                f.Add(If(CInt(Borders.LineStyle) = XlLineStyle.xlContinuous, "bordo", "bordo " & CType(CInt(Borders.LineStyle), XlLineStyle).ToString()))
            End If
            If RowHeight IsNot Nothing Then f.Add("altezza " & Inv(RowHeight))
            If PageBreak Then f.Add("salto pagina")
            If Value Is Nothing AndAlso f.Count = 0 Then Return Nothing
            Dim s As String = Address
            If Value IsNot Nothing Then s &= " = " & If(Inv(Value) = "", """""", Inv(Value))
            If f.Count > 0 Then s &= " [" & String.Join(", ", f) & "]"
            Return s
        End Function
        Private Shared Function Inv(x As Object) As String
            Return Convert.ToString(x, CultureInfo.InvariantCulture)
        End Function
    End Class

    Public Class Font
        Public Bold, Size As Object
    End Class

    Public Class Interior
        Public ColorIndex As Object
    End Class

    Public Class Borders
        Public LineStyle As Object
    End Class

    Public Class Shapes
        Private ReadOnly _foglio As Worksheet
        Friend Sub New(foglio As Worksheet)
            _foglio = foglio
        End Sub
        ''' <summary>Come Excel, fallisce se il file non c'è.</summary>
        Public Function AddPicture(fileName As String, linkToFile As Microsoft.Office.Core.MsoTriState,
                                   saveWithDocument As Microsoft.Office.Core.MsoTriState,
                                   left As Single, top As Single, width As Single, height As Single) As Shape
            If Not File.Exists(fileName) Then
                Throw New FileNotFoundException("Immagine non trovata: " & fileName, fileName)
            End If
            ' linkToFile and saveWithDocument are ignored; Excel uses them to choose between
            ' linking the picture and embedding it.
            Dim s As New Shape With {.FileName = fileName, .Left = left, .Top = top, .Width = width, .Height = height}
            _foglio.Voci.Add(s)
            Return s
        End Function
    End Class

    Public Class Shape
        Public FileName As String
        Public Left, Top, Width, Height As Single
        ''' <summary>"immagine C:\dir\foto.jpg @ 10,24 430x275" (left,top larghezza x altezza).</summary>
        Public Overrides Function ToString() As String
            Return String.Format(CultureInfo.InvariantCulture, "immagine {0} @ {1},{2} {3}x{4}", FileName, Left, Top, Width, Height)
        End Function
    End Class

End Namespace
