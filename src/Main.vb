Imports System.ComponentModel
Imports System.Xml.Serialization
Imports MQTTnet
Imports MQTTnet.Client
Imports MQTTnet.Client.Connecting
Imports MQTTnet.Client.Disconnecting
Imports MQTTnet.Client.Options
Imports ProcessViewClient.Main
Imports ProcessViewClient.Parameters
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Text
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Shared, so there is one slot for the whole process however many Main forms are created.
    ''' </summary>
    Public Shared Instance As Main
    Public mqClient As MqttClient
    Public Shared enc As UTF8Encoding
    ''' <summary>
    ''' Shared by every Main and every thread. An ICryptoTransform keeps state between block calls,
    ''' so calls on encryptor or on decryptor must never overlap.
    ''' </summary>
    Public Shared encryptor As ICryptoTransform
    Public Shared decryptor As ICryptoTransform

End Class
