' Stands in for ASCOM.DriverAccess.Telescope of the ASCOM Platform, which no registry here serves,
' and for the mount behind it (a device): a plain simulated mount, at once where it is sent.
Namespace DriverAccess
    Public Class Telescope

        ''' <summary>The only driver this stand-in knows.</summary>
        Public Const SimulatorId As String = "Telescope.Simulator"

        Private RA, DEC As Double

        ''' <summary>No chooser dialog here: keeps the given id, or gives the simulator's when none is given.</summary>
        Public Shared Function Choose(ByVal DriverId As String) As String
            If DriverId = "" Then Return SimulatorId
            Return DriverId
        End Function

        Public Sub New(ByVal DriverId As String)
            If DriverId <> SimulatorId Then Throw New Exception("Telescope driver """ & DriverId & """ is not registered")
        End Sub

        Public Property Connected As Boolean

        Public ReadOnly Property RightAscension As Double
            Get
                Return RA
            End Get
        End Property

        Public ReadOnly Property Declination As Double
            Get
                Return DEC
            End Get
        End Property

        Public Sub SlewToCoordinatesAsync(ByVal RightAscension As Double, ByVal Declination As Double)
            RA = RightAscension
            DEC = Declination
        End Sub

        Public Sub SyncToCoordinates(ByVal RightAscension As Double, ByVal Declination As Double)
            RA = RightAscension
            DEC = Declination
        End Sub

        ''' <summary>A slew here ends as it starts, so there is nothing to stop.</summary>
        Public Sub AbortSlew()
        End Sub

    End Class
End Namespace
