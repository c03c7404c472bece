' Stand-in for the Windows Image Acquisition automation library (the COM classes
' "WIA.DeviceManager" and "WIA.CommonDialog" that PhotoShield creates with CreateObject and uses
' late-bound). Under Mono, CreateObject makes the class whose ProgId attribute fits.
' One camera, whose pictures are the image files of a folder:
'   PHOTOSHIELD_CAMERA   the camera folder (default <temporary folder>/PhotoShield/camera);
'                        when it does not exist, no camera is connected.
' Only the members the program calls are here.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Namespace WIA

    ''' <summary>
    ''' Lists the connected devices: the camera when its folder exists, otherwise none.
    ''' </summary>
    <ComVisible(True), ProgId("WIA.DeviceManager")>
    Public Class DeviceManager

        Public ReadOnly Property DeviceInfos() As DeviceInfos
            Get
                Return New DeviceInfos(Camera.Connected())
            End Get
        End Property

    End Class

    <ComVisible(True), ProgId("WIA.CommonDialog")>
    Public Class CommonDialog

        ''' <summary>
        ''' With no camera, raises WIA_S_NO_DEVICE_AVAILABLE (&amp;H80210015). The one camera is
        ''' chosen without a dialog unless AlwaysSelectDevice is set; then the user chooses it in
        ''' SelectDeviceDialog, and a cancel raises WIA_CANCELLED (&amp;H80210064) when CancelError
        ''' is set, or returns Nothing.
        ''' </summary>
        Public Function ShowSelectDevice(Optional ByVal DeviceType As WiaDeviceType = WiaDeviceType.UnspecifiedDeviceType, Optional ByVal AlwaysSelectDevice As Boolean = False, Optional ByVal CancelError As Boolean = False) As Device
            If Not Camera.Connected() OrElse DeviceType = WiaDeviceType.ScannerDeviceType OrElse DeviceType = WiaDeviceType.VideoDeviceType Then
                Throw New COMException("No WIA device of the selected type is available.", Camera.WIA_S_NO_DEVICE_AVAILABLE)
            End If
            If AlwaysSelectDevice Then
                Using dlg As New SelectDeviceDialog
                    If dlg.ShowDialog() <> DialogResult.OK Then
                        If CancelError Then Throw New COMException("The user cancelled the dialog.", Camera.WIA_CANCELLED)
                        Return Nothing
                    End If
                End Using
            End If
            Return New Device
        End Function

    End Class

    ''' <summary>
    ''' The device selection dialog: the connected camera, OK and Cancel.
    ''' </summary>
    Public Class SelectDeviceDialog
        Inherits Form

        Public Sub New()
            Text = "Select Device"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            MinimizeBox = False
            MaximizeBox = False
            ClientSize = New Drawing.Size(320, 150)
            Dim list As New ListBox
            list.SetBounds(10, 10, 300, 90)
            list.Items.Add(Camera.NAME)
            list.SelectedIndex = 0
            Dim ok As New Button
            ok.SetBounds(150, 112, 75, 26)
            ok.Text = "OK"
            ok.DialogResult = DialogResult.OK
            Dim cancel As New Button
            cancel.SetBounds(235, 112, 75, 26)
            cancel.Text = "Cancel"
            cancel.DialogResult = DialogResult.Cancel
            Controls.AddRange(New Control() {list, ok, cancel})
            AcceptButton = ok
            CancelButton = cancel
        End Sub

    End Class

    Public Enum WiaDeviceType
        UnspecifiedDeviceType = 0
        ScannerDeviceType = 1
        CameraDeviceType = 2
        VideoDeviceType = 3
    End Enum

    Public Class DeviceInfos
        Implements IEnumerable

        Private m_Infos As New List(Of DeviceInfo)

        Friend Sub New(ByVal bCamera As Boolean)
            If bCamera Then m_Infos.Add(New DeviceInfo)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Infos.GetEnumerator()
        End Function

    End Class

    Public Class DeviceInfo

        Public Function Connect() As Device
            If Not Camera.Connected() Then
                Throw New COMException("The device is offline.", Camera.WIA_ERROR_OFFLINE)
            End If
            Return New Device
        End Function

    End Class

    Public Class Device

        Private m_Properties As New Properties

        Friend Sub New()
            m_Properties.Add("Name", Camera.NAME)
        End Sub

        Public ReadOnly Property Properties() As Properties
            Get
                Return m_Properties
            End Get
        End Property

        ''' <summary>
        ''' The pictures on the camera, one item per image file, by name.
        ''' </summary>
        Public ReadOnly Property Items() As Items
            Get
                Return New Items(Camera.Files())
            End Get
        End Property

    End Class

    Public Class Items
        Implements IEnumerable

        Private m_Items As New List(Of Item)

        Friend Sub New(ByVal strFiles() As String)
            Dim strFile As String
            For Each strFile In strFiles
                m_Items.Add(New Item(strFile))
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

    End Class

    Public Class Item

        Private m_strFile As String
        Private m_Properties As New Properties

        Friend Sub New(ByVal strFile As String)
            m_strFile = strFile
            ' The name keeps the file's extension; the time stamp is a Date whose .Date is the day.
            m_Properties.Add("Item Name", Path.GetFileName(strFile))
            m_Properties.Add("Item Time Stamp", File.GetLastWriteTime(strFile))
        End Sub

        Public ReadOnly Property Properties() As Properties
            Get
                Return m_Properties
            End Get
        End Property

        Public Function Transfer(Optional ByVal FormatID As String = "{00000000-0000-0000-0000-000000000000}") As Object
            If Not File.Exists(m_strFile) Then
                Throw New COMException("The item no longer exists on the device.", Camera.WIA_ERROR_ITEM_DELETED)
            End If
            Return New ImageFile(m_strFile)
        End Function

    End Class

    Public Class ImageFile

        Private m_strFile As String

        Friend Sub New(ByVal strFile As String)
            m_strFile = strFile
        End Sub

        ''' <summary>
        ''' Writes the picture to Filename, a Windows path or a path of this system.
        ''' </summary>
        Public Sub SaveFile(ByVal Filename As String)
            If Path.DirectorySeparatorChar <> "\"c Then Filename = Filename.Replace("\"c, Path.DirectorySeparatorChar)
            File.Copy(m_strFile, Filename, True)
        End Sub

    End Class

    ''' <summary>
    ''' Named properties of a device or item: Properties("Name").Value.
    ''' </summary>
    Public Class Properties
        Implements IEnumerable

        Private m_List As New List(Of [Property])

        Friend Sub Add(ByVal strName As String, ByVal value As Object)
            m_List.Add(New [Property](strName, value))
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As [Property]
            Get
                Dim p As [Property]
                For Each p In m_List
                    If String.Equals(p.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return p
                Next
                Throw New COMException("The property does not exist.", Camera.WIA_ERROR_PROPERTY_DOES_NOT_EXIST)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function

    End Class

    Public Class [Property]

        Private m_strName As String
        Private m_Value As Object

        Friend Sub New(ByVal strName As String, ByVal value As Object)
            m_strName = strName
            m_Value = value
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return m_strName
            End Get
        End Property

        Public ReadOnly Property Value() As Object
            Get
                Return m_Value
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The camera folder and the WIA error codes the stand-in raises.
    ''' </summary>
    Friend Module Camera

        Public Const NAME As String = "Digital Camera"
        Public Const WIA_S_NO_DEVICE_AVAILABLE As Integer = &H80210015
        Public Const WIA_CANCELLED As Integer = &H80210064
        Public Const WIA_ERROR_OFFLINE As Integer = &H80210005
        Public Const WIA_ERROR_ITEM_DELETED As Integer = &H80210007
        Public Const WIA_ERROR_PROPERTY_DOES_NOT_EXIST As Integer = &H80070490

        Private ReadOnly s_Extensions() As String = {".jpg", ".jpeg", ".tif", ".tiff", ".bmp", ".gif", ".png"}

        Public Function Folder() As String
            Dim s As String = Environment.GetEnvironmentVariable("PHOTOSHIELD_CAMERA")
            If s Is Nothing OrElse s.Trim().Length = 0 Then
                s = Path.Combine(Path.Combine(Path.GetTempPath(), "PhotoShield"), "camera")
            End If
            Return s
        End Function

        Public Function Connected() As Boolean
            Return Directory.Exists(Folder())
        End Function

        Public Function Files() As String()
            Dim list As New List(Of String)
            If Connected() Then
                Dim strFile As String
                For Each strFile In Directory.GetFiles(Folder())
                    If Array.IndexOf(s_Extensions, Path.GetExtension(strFile).ToLowerInvariant()) >= 0 Then list.Add(strFile)
                Next
            End If
            list.Sort(StringComparer.OrdinalIgnoreCase)
            Return list.ToArray()
        End Function

    End Module

End Namespace
