''' <summary>
''' Builds a details-view grid inside a given ListView and then fills its cells. The constructor
''' copies the column widths, captions, alignments and row labels into its own arrays, clears the
''' ListView, creates the columns and adds one item per row padded with empty subitems.
''' carica_elementi must be called afterwards, since it writes into those existing items using the
''' row and column counts the constructor stored. In RigeColonne mode an extra leading column holds
''' gray row labels, so column indexes shift by one.
''' </summary>
<Serializable()>
Public Class Cls_carica_listview
    Dim SmallImage As ImageList
    Dim Largeimage As ImageList
    <Serializable()>
    Enum intestazioni
        Colonne = 1
        RigeColonne = 2
    End Enum
    Dim intestazione As intestazioni
    Dim col_count As Int16
    Dim row_count As Int16
    Dim doppia_intestazione As Boolean
    Dim width_col() As Int16
    Dim alnm_col() As HorizontalAlignment
    Dim text_col() As String
    Dim text_row() As String
    Dim trv As System.Windows.Forms.ListView
    Public Sub New(ByVal trv_ As ListView, ByVal n_col_ As Int16, ByVal n_row_ As Int16, ByVal int As intestazioni, ByVal w_col_() As Int16, ByVal txt_col_() As String, ByVal txt_row_() As String, ByVal IMGL As Object, ByVal a_col() As HorizontalAlignment, ByVal width_col_intest As Int16, ByVal alnm_col_intest As HorizontalAlignment)
        intestazione = int
        trv = trv_
        Select Case intestazione
            Case intestazioni.Colonne
                col_count = n_col_
                row_count = n_row_
                ReDim width_col(col_count)
                w_col_.CopyTo(width_col, 0)
                ReDim text_col(col_count)
                txt_col_.CopyTo(text_col, 0)
                ReDim text_row(row_count)
                txt_row_.CopyTo(text_row, 0)
                ReDim alnm_col(col_count)
                a_col.CopyTo(alnm_col, 0)
            Case intestazioni.RigeColonne
                ' The header column is counted in col_count, and the caller's arrays are copied
                ' from index 1 so index 0 can take the header width, an empty caption and the
                ' header alignment.
                col_count = n_col_ + 1
                row_count = n_row_
                ReDim width_col(col_count)
                w_col_.CopyTo(width_col, 1)
                width_col(0) = width_col_intest
                ReDim text_col(col_count)
                txt_col_.CopyTo(text_col, 1)
                text_col(0) = ""
                ReDim text_row(row_count)
                txt_row_.CopyTo(text_row, 0)
                ReDim alnm_col(col_count)
                a_col.CopyTo(alnm_col, 1)
                alnm_col(0) = alnm_col_intest
        End Select
        Dim i, j As Int16
        With trv_
            .Clear()
            .GridLines = True
            .View = View.Details
            .SmallImageList = IMGL
            .LargeImageList = IMGL
            For i = 0 To col_count - 1
                .Columns.Add(text_col(i), width_col(i), alnm_col(i))
            Next
            Dim immagine As Int16
            Dim trovato As Boolean
            For i = 0 To row_count - 1
                ' A row label containing a semicolon carries an image index: the first three
                ' characters are skipped and the number up to the next semicolon is read. For
                ' example abc5;Row A reads 5 from position 4 and leaves Row A as the label.
                If InStr(text_row(i), ";") > 0 Then
                    immagine = Val(Mid(text_row(i), 4, InStr(4, text_row(i), ";") - 4))
                    text_row(i) = Mid(text_row(i), InStr(4, text_row(i), ";") + 1, text_row(i).Length - InStr(4, text_row(i), ";"))
                    trovato = True
                End If
                Select Case intestazione
                    Case intestazioni.Colonne
                        trv_.Items.Add("")
                    Case intestazioni.RigeColonne
                        trv_.Items.Add(text_row(i))
                        ' Lets the gray back color apply to the label cell only, not to the data
                        ' subitems.
                        trv_.Items(i).UseItemStyleForSubItems = False
                        trv_.Items(i).BackColor = Color.LightGray
                End Select
                If trovato Then
                    trv_.Items(i).ImageIndex = immagine
                    trovato = False
                End If
                For j = 0 To col_count - 1
                    trv_.Items(i).SubItems.Add("")
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' el and tag are read from index 1 for both rows and columns, so their zero entries are
    ''' ignored. In Colonne mode a row's first value lands in SubItems(0), which is the item's own
    ''' text. In RigeColonne mode writing starts at SubItems(1) so the row label is kept, and
    ''' col_count - 1 values are written per row.
    ''' </summary>
    Public Sub carica_elementi(ByVal el(,) As String, ByVal tag() As Int16)
        Dim i, j As Int16
        For i = 1 To row_count
            Select Case intestazione
                Case intestazioni.Colonne
                    For j = 1 To col_count
                        trv.Items(i - 1).SubItems(j - 1).Text = el(i, j)
                        trv.Items(i - 1).Tag = tag(i)
                    Next
                Case intestazioni.RigeColonne
                    For j = 1 To col_count - 1
                        trv.Items(i - 1).SubItems(j).Text = el(i, j)
                        trv.Items(i - 1).Tag = tag(i)
                    Next
            End Select
        Next
    End Sub

End Class
