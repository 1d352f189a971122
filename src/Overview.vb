''' <summary>
''' Small status window. Main and Tonnage colour btnLaunch with the press state: lime green
''' normal, yellow setup, red alarm.
''' </summary>
Public Class Overview

End Class
