''' <summary>
''' Declares an empty public class that adds no members, state or behaviour itself.
''' </summary>
Public Class WaitPopup

End Class
