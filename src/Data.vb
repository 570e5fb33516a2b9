Imports MQTTnet
Imports MQTTnet.Client

Public Class Data
    ''' <summary>
    ''' Refresh copies one stored row of Main.SavedValues into Main's display text boxes, taking
    ''' every shown value from that table rather than from MqClient.
    ''' </summary>
    Public Shared Sub Refresh(Controller As Integer, MqClient As MqttClient)

        Dim Connected As Boolean = MqClient.IsConnected

        ' Controller is one-based, so controller 3 fills the boxes from row 2 of SavedValues. A
        ' controller of 0 or above the row count throws.
        Main.ProfileStatusTxBx.Text = Main.SavedValues.Rows(Controller - 1)("PStat")
        ' Each column is looked up by name, so a renamed column throws, and a DBNull cell fails
        ' the implicit conversion to String.
        Main.StepTypeTxBx.Text = Main.SavedValues.Rows(Controller - 1)("STstring")
        Main.StepNumTxBx.Text = Main.SavedValues.Rows(Controller - 1)("PStep")
        Main.StepTimeTxBx.Text = Main.SavedValues.Rows(Controller - 1)("PSTime")
        Main.TotalTimeTxBx.Text = Main.SavedValues.Rows(Controller - 1)("PTTime")
        Main.PV1TxBx.Text = Main.SavedValues.Rows(Controller - 1)("PV1")
        Main.SP1TxBx.Text = Main.SavedValues.Rows(Controller - 1)("SP1")
        Main.PV2TxBx.Text = Main.SavedValues.Rows(Controller - 1)("PV2")
        Main.SP2TxBx.Text = Main.SavedValues.Rows(Controller - 1)("SP2")
        ' The heat and cool boxes show the HPWR1 and CPWR1 columns of the same row as the values
        ' above.
        Main.HeatTxBx1.Text = Main.SavedValues.Rows(Controller - 1)("HPWR1")
        Main.CoolTxBx1.Text = Main.SavedValues.Rows(Controller - 1)("CPWR1")
    End Sub
End Class
