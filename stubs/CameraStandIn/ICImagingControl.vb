' Stand-in for The Imaging Source's TIS.Imaging SDK, which cannot be had here, for the DF camera
' of DSCamCapture's stand-in: the control keeps the VCD property values set on it, and its device
' settings dialog is a plain dialog over those values.
Imports System.ComponentModel

Namespace TIS.Imaging

    Public Enum EventExecutionMode
        Invoke
        AsyncInvoke
        MultiThreaded
    End Enum

    Public NotInheritable Class VCDGUIDs
        Public Const VCDID_Exposure As String = "Exposure"
        Public Const VCDID_Gain As String = "Gain"
        Public Const VCDID_Saturation As String = "Saturation"
        Public Const VCDElement_Value As String = "Value"
        Public Const VCDElement_Auto As String = "Auto"
    End Class

    Public Class VCDAbsoluteValueProperty
        Public Property Value As Double
    End Class

    Public Class VCDSwitchProperty
        Public Property Switch As Boolean
    End Class

    Public Class Device
        Private ReadOnly name As String

        Public Sub New(ByVal deviceName As String)
            name = deviceName
        End Sub

        Public Function GetSerialNumber() As String
            ' The serial here is a hash of the device name rather than one read from the camera as
            ' in the SDK; where string hashing is randomized, as on .NET Core, it can change from
            ' run to run.
            Return (name.GetHashCode() And &H7FFFFFFF).ToString("X8")
        End Function
    End Class

    Public Class VCDPropertyItems
        Friend ReadOnly Items As New Dictionary(Of String, Object)
        Private ReadOnly defaults As New Dictionary(Of String, Double) From {{"Exposure", 1}, {"Gain", 10}, {"Saturation", 100}}

        Public Function Find(Of T As {Class, New})(ByVal itemId As String, ByVal elementId As String) As T
            Dim key As String = itemId & " " & elementId
            If Not Items.ContainsKey(key) Then
                Dim item As New T
                If TypeOf item Is VCDAbsoluteValueProperty Then CType(CObj(item), VCDAbsoluteValueProperty).Value = defaults(itemId)
                Items(key) = item
            End If
            Return CType(Items(key), T)
        End Function
    End Class

    Public Class ICImagingControl
        Inherits Control
        Implements ISupportInitialize

        Public Property DeviceListChangedExecutionMode As EventExecutionMode
        Public Property DeviceLostExecutionMode As EventExecutionMode
        Public Property ImageAvailableExecutionMode As EventExecutionMode
        Public Property LiveDisplayPosition As Point
        Public Property Device As Object
        Public ReadOnly Property VCDPropertyItems As New VCDPropertyItems

        Public ReadOnly Property Devices As Device()
            Get
                ' Only the device currently set is listed, or none before one is set, whereas the
                ' SDK lists every attached video capture device.
                If Device Is Nothing Then Return New Device() {}
                Return New Device() {New Device(Device.ToString())}
            End Get
        End Property

        Public Sub ShowDeviceSettingsDialog()
            Using dialog As New Form With {.Text = "Device Properties: " & Device.ToString(), .FormBorderStyle = FormBorderStyle.FixedDialog}
                Dim grid As New ListBox With {.Dock = DockStyle.Fill}
                For Each item As KeyValuePair(Of String, Object) In VCDPropertyItems.Items
                    If TypeOf item.Value Is VCDSwitchProperty Then grid.Items.Add(item.Key & ": " & CType(item.Value, VCDSwitchProperty).Switch) Else grid.Items.Add(item.Key & ": " & CType(item.Value, VCDAbsoluteValueProperty).Value)
                Next
                Dim ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                dialog.Controls.Add(grid)
                dialog.Controls.Add(ok)
                dialog.AcceptButton = ok
                dialog.ShowDialog()
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
