' Stand-in for the commercial wyDay AutomaticUpdater control and its update server: instead of
' asking a server, ForceCheckForUpdate reads the newest version from the first line of the file
' "versione_disponibile.txt" next to the assembly of ContainerForm, and compares it with that
' assembly's version. Events are raised synchronously, on the calling thread.
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms

Namespace wyDay.Controls

    Public Enum UpdateType
        Automatic
        CheckAndDownload
        OnlyCheck
        DoNothing
    End Enum

    ''' <summary>Argomenti di CheckingFailed: perché il controllo non è riuscito.</summary>
    Public Class FailArgs
        Inherits EventArgs
        Public ReadOnly Property ErrorTitle As String
        Public ReadOnly Property ErrorMessage As String
        Public Sub New(title As String, message As String)
            ErrorTitle = title
            ErrorMessage = message
        End Sub
    End Class

    ''' <summary>Argomenti di UpToDate: Version è Nothing quando non c'è nulla di nuovo.</summary>
    Public Class SuccessArgs
        Inherits EventArgs
        Public ReadOnly Property Version As String
        Public Sub New(version As String)
            Me.Version = version
        End Sub
    End Class

    Public Class AutomaticUpdater
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>Nome del file, accanto all'assembly di ContainerForm, con la versione più recente.</summary>
        Public Const FileVersione As String = "versione_disponibile.txt"

        Public Property ContainerForm As Form
        Public Property GUID As String
        Public Property UpdateType As UpdateType = wyDay.Controls.UpdateType.Automatic
        Public Property wyUpdateCommandline As String

        Private _version As String
        ''' <summary>La versione più recente trovata dall'ultimo controllo (Nothing se nessuna).</summary>
        Public ReadOnly Property Version As String
            Get
                Return _version
            End Get
        End Property

        Public Event CheckingFailed(sender As Object, e As FailArgs)
        Public Event UpdateAvailable(sender As Object, e As EventArgs)
        Public Event UpToDate(sender As Object, e As SuccessArgs)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub ForceCheckForUpdate()
            _version = Nothing
            If ContainerForm Is Nothing Then
                RaiseEvent CheckingFailed(Me, New FailArgs("Controllo non riuscito", "ContainerForm non impostato"))
                Return
            End If
            Dim asm = ContainerForm.GetType().Assembly
            Dim attuale = Normalizza(asm.GetName().Version)
            Dim testo As String = Nothing
            Try
                Dim file = Path.Combine(Path.GetDirectoryName(asm.Location), FileVersione)
                Using r As New StreamReader(file)
                    testo = r.ReadLine()
                End Using
            Catch ex As Exception
                RaiseEvent CheckingFailed(Me, New FailArgs("Controllo non riuscito", ex.Message))
                Return
            End Try
            testo = If(testo, "").Trim()
            Dim nuova As Version = Nothing
            If Not System.Version.TryParse(testo, nuova) Then
                RaiseEvent CheckingFailed(Me, New FailArgs("Controllo non riuscito", "Versione illeggibile: """ & testo & """"))
                Return
            End If
            If Normalizza(nuova) > attuale Then
                _version = testo
                RaiseEvent UpdateAvailable(Me, EventArgs.Empty)
            Else
                RaiseEvent UpToDate(Me, New SuccessArgs(Nothing))
            End If
        End Sub

        ''' <summary>Non installa nulla: scrive su standard output cosa installerebbe.</summary>
        Public Sub InstallNow()
            If _version Is Nothing Then
                Console.Out.WriteLine("AutomaticUpdater (stand-in): nessun aggiornamento da installare")
            Else
                Console.Out.WriteLine("AutomaticUpdater (stand-in): installerebbe la versione " & _version)
            End If
        End Sub

        ' "1.2" e "1.2.0.0" devono valere uguale: le parti mancanti (-1) diventano 0.
        Private Shared Function Normalizza(v As Version) As Version
            Return New Version(v.Major, v.Minor, Math.Max(v.Build, 0), Math.Max(v.Revision, 0))
        End Function
    End Class

End Namespace
