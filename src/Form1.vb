<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public field, so code outside the form can overwrite it at any time with no check by the
    ''' form.
    ''' </summary>
    Public tipoDisegno As tipiDisegnoTracce
    '' Specifiche della porzione di territorio interessata dal sisma e del suolo
    Private comuni() As dati_comuni '' Array che conterrà i comuni associati ad un Dato Sito
    ''' <summary>
    ''' Like comuni above, this array is Nothing until it is ReDim'd or assigned, so reading its
    ''' Length before then throws. The values are positions inside comuni, so they only stay
    ''' meaningful while comuni keeps the same contents and order.
    ''' </summary>
    Private celleUnite() As Integer '' Array che contiene le celle dell'array dei comuni che verranno unite in unica scheda
    ''' <summary>
    ''' Public so the code that creates the form can set it before showing it. It is False until
    ''' something assigns it.
    ''' </summary>
    Public daFileEsterno As Boolean '' Variabile che indica se il programma si aprirà da un file esterno

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents AU_test As wyDay.Controls.AutomaticUpdater
    Friend WithEvents btn_aggiorna As System.Windows.Forms.Button
    Friend WithEvents lbl_aggiorna2 As System.Windows.Forms.Label

End Class
