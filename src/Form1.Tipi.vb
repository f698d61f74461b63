' Declares the drawing-mode enum for traces and a structure holding one locality record, with its
' codes, name, altitude and coordinates kept as text.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Enum tipiDisegnoTracce
        DisegnaNette = 1
        DisegnaX = 2
        DisegnaY = 3
    End Enum

    Structure dati_comuni
        Dim ID As Long
        Dim LOC2001 As String
        Dim COD_REG As String
        Dim COD_PRO As String
        Dim PRO_COM As String
        Dim LOC As String
        Dim DENOM_LOC As String
        Dim CENTRO_CL As String
        Dim ALTITUDINE As String
        Dim xcoord As String
        Dim Ycoord As String
        Dim TIPO_LOC As String
    End Structure

End Class
