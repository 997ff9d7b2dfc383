' Acts as the COM add-in entry point that Outlook loads through IDTExtensibility2. OnConnection
' keeps the Outlook application in a shared field so that A4SOutlookControl.ItemSend can reach the
' active inspector, hooks the application events through A4SOutlookHelper, and logs on to MAPI.
' OnStartupComplete shows a one-time install notice, which a registry key records as already
' shown. The other interface members do nothing.
Imports System
Imports Extensibility
Imports System.Runtime.InteropServices
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Windows.Forms
Imports Microsoft.Win32

<GuidAttribute("E9378917-6FE7-4E46-88F1-64784A1FB29C"), ProgIdAttribute("Attached4Sure.Connect")> _
 Public Class Connect
    Implements Extensibility.IDTExtensibility2

    ''' <summary>
    ''' This is set once in OnConnection and read by other classes through olApplication.
    ''' </summary>
    Private Shared WithEvents m_olApp As Outlook.Application

    Public Shared ReadOnly Property olApplication() As Outlook.Application
        Get
            Return m_olApp
        End Get
    End Property

    Private applicationObject As Object
    Private addInInstance As Object

    Private m_oAppEvents As OutlookAppEvents10.A4SOutlookHelper

    Public Sub OnBeginShutdown(ByRef custom As System.Array) _
        Implements Extensibility.IDTExtensibility2.OnBeginShutdown
    End Sub

    Public Sub OnAddInsUpdate(ByRef custom As System.Array) _
        Implements Extensibility.IDTExtensibility2.OnAddInsUpdate
    End Sub

    Public Sub OnStartupComplete(ByRef custom As System.Array) _
        Implements Extensibility.IDTExtensibility2.OnStartupComplete
        Try
            ' If this HKLM key exists, the notice has already been shown. Creating it needs write
            ' access to HKLM; if that fails, the Catch shows the exception text.
            Dim regkey As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\Office\\Outlook\\AddIns\\Attached4Sure.Connect\\A4SAdvised")
            If regkey Is Nothing Then
                ' show advice and create regk
                Dim InstallMesg As New A4SPluginInstalled
                InstallMesg.ShowDialog()

                Registry.LocalMachine.CreateSubKey("Software\\Microsoft\\Office\\Outlook\\AddIns\\Attached4Sure.Connect\\A4SAdvised").Close()

            Else
                regkey.Close()
            End If

            Dim AdPics As New A4SAttachWarningDlg

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Public Sub OnDisconnection(ByVal RemoveMode As Extensibility.ext_DisconnectMode, _
                               ByRef custom As System.Array) _
        Implements Extensibility.IDTExtensibility2.OnDisconnection
    End Sub

    Public Sub OnConnection(ByVal application As Object, _
                            ByVal connectMode As Extensibility.ext_ConnectMode, _
                            ByVal addInInst As Object, _
                            ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnConnection

        applicationObject = application
        addInInstance = addInInst

        m_olApp = CType(applicationObject, Outlook.Application)
        ' The helper is created only after m_olApp is set, because SetupConnection needs the
        ' application object.
        m_oAppEvents = New OutlookAppEvents10.A4SOutlookHelper
        m_oAppEvents.SetupConnection(m_olApp)

        Dim mapi As Outlook.NameSpace = m_olApp.GetNamespace("MAPI")
        ' All Logon arguments are omitted, so the default profile settings apply.
        mapi.Logon(, , , )
    End Sub

End Class
