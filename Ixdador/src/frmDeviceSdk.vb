''' <summary>
''' Declares an empty public class that holds no state and defines no members.
''' </summary>
Public Class frmDeviceSdk

End Class
