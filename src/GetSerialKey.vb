' Maps an index from 0 to 24 onto a fixed key string through one Select Case. An index outside
' that range matches no case, so the empty string set at the start is returned.
Imports System.Environment
Imports MQTTnet.Client

Public Class GetSerialKey

    ''' <summary>
    ''' There is no As clause, so the String comes back typed as Object.
    ''' </summary>
    Public Shared Function Index(ByVal Index1 As Integer)
        Dim key As String = ""
        ' The cases run from 24 down to 0 with one key each, and their order has no effect because
        ' each value matches only one case.
        Select Case Index1
            Case 24
                key = "<SERIAL_KEY_24>" '24
            Case 23
                key = "<SERIAL_KEY_23>" '23
            Case 22
                key = "<SERIAL_KEY_22>" '22
            Case 21
                key = "<SERIAL_KEY_21>" '21
            Case 20
                key = "<SERIAL_KEY_20>" '20
            Case 19
                key = "<SERIAL_KEY_19>" '19
            Case 18
                key = "<SERIAL_KEY_18>" '18
            Case 17
                key = "<SERIAL_KEY_17>" '17
            Case 16
                key = "<SERIAL_KEY_16>" '16
            Case 15
                key = "<SERIAL_KEY_15>" '15
            Case 14
                key = "<SERIAL_KEY_14>" '14
            Case 13
                key = "<SERIAL_KEY_13>" '13
            Case 12
                key = "<SERIAL_KEY_12>" '12
            Case 11
                key = "<SERIAL_KEY_11>" '11
            Case 10
                key = "<SERIAL_KEY_10>" '10
            Case 9
                key = "<SERIAL_KEY_9>" '9
            Case 8
                key = "<SERIAL_KEY_8>" '8
            Case 7
                key = "<SERIAL_KEY_7>" '7
            Case 6
                key = "<SERIAL_KEY_6>" '6
            Case 5
                key = "<SERIAL_KEY_5>" '5
            Case 4
                key = "<SERIAL_KEY_4>" '4
            Case 3
                key = "<SERIAL_KEY_3>" '3
            Case 2
                key = "<SERIAL_KEY_2>" '2
            Case 1
                key = "<SERIAL_KEY_1>" '1
            Case 0
                key = "<SERIAL_KEY_0>" '0 - SUPERadmin
        End Select
        ' For example, Index(25) or Index(-1) falls through and returns the empty string.
        Return key
    End Function

End Class
