' Declares the main Windows Forms window along with state shared across the program: a static
' instance reference, an MQTT client and factory, UTF-8 encoding with shared encryptor and
' decryptor transforms, saved values, server settings and a code table. Construction runs the
' designer's InitializeComponent, and disposal releases the component container before the base
' form.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports MQTTnet
Imports MQTTnet.Client
Imports MQTTnet.Client.Connecting
Imports MQTTnet.Client.Disconnecting
Imports MQTTnet.Client.Options
Imports ProcessViewClient.Main
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Text
Imports System.Security.Cryptography
Imports System.Xml

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Shared, so one value serves every Main object and is reached through the class name.
    ''' </summary>
    Public Shared Instance As Main
    Public mqClient As MqttClient
    Public Shared enc As UTF8Encoding
    Public Shared encryptor As ICryptoTransform
    Public Shared decryptor As ICryptoTransform

    Public Version As String = "1.11"
    Public Shared SavedValues As New DataTable
    Public Shared Setting As New ServerParameters
    Public Shared ActControl As Integer = 1
    Public Shared ComStatus As String = ""
    Private mqFactory As New MqttFactory
    Private FirstTime As Boolean = False
    Private NameFlag As Boolean = False
    Private FolderPath As String = ""
    Private Filename As String = ""
    Public ClientID1 As String = ""
    Private FirstTimeProfile As Boolean = False
    Private MaximumControllers As Integer = 10 'Initial maximum of controllers
    ''' <summary>
    ''' Initialized from the shared Setting as each form object is created, so it takes whatever
    ''' Setting holds at that moment.
    ''' </summary>
    Private SettingTemp As ServerParameters = Setting
    Public Shared Enabled1 As String = ""
    Public Shared Enabled2 As String = ""
    Private Filename2 = "ClientSettings.XML"
    Public CodeTable As New DataTable
    Public rnd As New Random
    Public RandomNumber As Integer = 0
    Public SuccessConnect As Boolean = False
    Public PVClientStatus As Boolean = False
    Public StringEmpty As String = String.Empty
    Public Isloaded As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is still disposed if releasing the container
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call, not on the finalizer path
            ' where disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
