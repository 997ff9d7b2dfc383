' Subscribes to Outlook's application events through a COM connection point and forwards ItemSend
' to A4SOutlookControl.ItemSend. A non-zero m_Cookie marks an active subscription. SetupConnection
' does nothing while one is active, and RemoveConnection or Dispose unadvises and resets it, so a
' later SetupConnection can advise again.
Imports System
Imports System.Runtime.InteropServices
Imports Outlook = Microsoft.Office.Interop.Outlook

Namespace OutlookAppEvents10
    Public Class A4SOutlookHelper
        Implements IDisposable, DOutlookApplicationEvents_10

        Private m_oConnectionPoint As UCOMIConnectionPoint
        Private m_Cookie As Integer

        Public Sub New()
            m_oConnectionPoint = Nothing
            m_Cookie = 0
        End Sub

        Public Sub SetupConnection(ByVal app As Outlook.Application)
            If Not m_Cookie = 0 Then Exit Sub
            ' get the connection point container from the application
            Dim oContainer As UCOMIConnectionPointContainer
            oContainer = CType(app, UCOMIConnectionPointContainer)

            ' get the connection point for the application events
            Dim eventId As Guid
            eventId = New Guid("{0006300E-0000-0000-C000-000000000046}")
            ' The connection point found here is kept so that RemoveConnection can unadvise with
            ' the same cookie.
            oContainer.FindConnectionPoint(eventId, m_oConnectionPoint)

            ' advise
            m_oConnectionPoint.Advise(Me, m_Cookie)
        End Sub

        Public Sub RemoveConnection()
            If Not m_Cookie = 0 Then
                ' unadvise
                m_oConnectionPoint.Unadvise(m_Cookie)
                m_oConnectionPoint = Nothing
                m_Cookie = 0
            End If
        End Sub

        Public Overloads Sub Dispose() _
             Implements IDisposable.Dispose
            RemoveConnection()
        End Sub

        ''' <summary>
        ''' Outlook calls this through its dispatch id. Because Cancel is passed by reference, the
        ''' value A4SOutlookControl.ItemSend leaves in it decides whether the mail is sent.
        ''' </summary>
        <DispIdAttribute(61442)> _
        Public Sub ItemSend(ByVal Item As Object, ByRef Cancel As Boolean) _
             Implements DOutlookApplicationEvents_10.ItemSend
            A4SOutlookControl.ItemSend(Item, Cancel)
        End Sub
    End Class
End Namespace
