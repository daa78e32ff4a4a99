#Region "Imports"
Imports System.Runtime.InteropServices
#End Region

Imports System.ComponentModel
Imports System.Diagnostics

<ComClass(UCNFSe.ClassId, UCNFSe.InterfaceId, UCNFSe.EventsId)> _
Public Class UCNFSe
    Inherits System.Windows.Forms.UserControl

#Region "ActiveX constants"
    ''' <summary>
    ''' These GUIDs are the control's COM identity; registered clients depend on them staying
    ''' unchanged.
    ''' </summary>
    Public Const ClassId As String = "356060fd-b074-45b0-b118-79cdc77257ca"
    Public Const InterfaceId As String = "6a05f8e4-4626-401a-8be0-fb65b91e9aec"
    Public Const EventsId As String = "d07654e9-1ae5-451d-931a-bf9b018ce217"
#End Region

#Region "COM registration"
    <EditorBrowsable(EditorBrowsableState.Never)> _
    <ComRegisterFunction()> _
    Private Shared Sub Register(ByVal t As Type)
        ComRegistration.RegisterControl(t)
    End Sub

    <EditorBrowsable(EditorBrowsableState.Never)> _
    <ComUnregisterFunction()> _
    Private Shared Sub Unregister(ByVal t As Type)
        ComRegistration.UnregisterControl(t)
    End Sub
#End Region

#Region "ActiveX events"
    ''' <summary>
    ''' Shadows hides the base EventHandler events so COM clients see parameterless Click and
    ''' DblClick on the events interface.
    ''' </summary>
    Public Shadows Event Click()
    Public Shadows Event DblClick()
#End Region

#Region "Control Events, methods & properties"

    Private Sub InteropUserControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        RaiseEvent Click()
    End Sub

    Private Sub InteropUserControl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        RaiseEvent DblClick()
    End Sub

    Public Sub New()
        InitializeComponent()
        OnCreateControl()
    End Sub

#Region "Manual focus handling"
#Region "ActiveX control window message processing - useful if final implementation is an AxHost"
    '/// <devdoc>
    '///    Manually processes a window message.
    '/// </devdoc>
    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SETFOCUS As Integer = 7
        Const WM_PARENTNOTIFY As Integer = &H210
        Const WM_LBUTTONDOWN As Integer = &H201
        Const WM_RBUTTONDOWN As Integer = &H204

        ' Messages 7 and &H210 are WM_SETFOCUS and WM_PARENTNOTIFY; the parent notification
        ' carries the child's mouse message in WParam.
        If m.Msg = WM_SETFOCUS Then
            OnEnter(New EventArgs())
        ElseIf m.Msg = WM_PARENTNOTIFY AndAlso _
               (m.WParam.ToInt32() = WM_LBUTTONDOWN OrElse _
                m.WParam.ToInt32() = WM_RBUTTONDOWN) Then
            'A mouse click on a child control activates the control.
            If Not ContainsFocus Then
                OnEnter(New EventArgs())
            End If
        ElseIf m.Msg = 2 AndAlso Not IsDisposed AndAlso Not Disposing Then
            'Control lifetime: ActiveX controls can not be disposed by VB6 clients because they don't know about it,
            'so when Windows shuts down, WM_DESTROY is sent to the UC's message pump when the COM object releases the
            'contained control. This lets us do a controlled Dispose, the same way as happens for normal controls.
            Me.Dispose()
        End If

        MyBase.WndProc(m)
    End Sub
#End Region

#Region "Validation handling"
    'Wires the validation handler to every control added to this control.
    Private Sub InteropUserControl_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded
        ' Each child gets the handler, so leaving any of them triggers the check.
        ActiveXControlHelpers.WireUpHandlers(e.Control, AddressOf ValidationHandler)
    End Sub

    '/// <devdoc>
    '///     Some sort of event which will cause validation or just lost focus. And this is not some
    '///     windows message. In that situation, do validation and fire appropriate events.
    '/// </devdoc>
    Friend Sub ValidationHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Focus moving between child controls stays inside this control, so Leave and validation
        ' run only when focus leaves it entirely.
        If ContainsFocus Then
            Return
        End If

        'Fire the Leave event.
        OnLeave(e)

        'see if need to validate
        If CausesValidation Then
            Dim ce As New System.ComponentModel.CancelEventArgs
            OnValidating(ce)

            ' A cancelled validation puts focus back on the child that had it.
            If ce.Cancel AndAlso Me.ActiveControl IsNot Nothing Then
                'If the OnValidating event is cancelled, then we need to move
                'the focus back to the control that caused validation...
                ActiveControl.Focus()
            Else
                OnValidated(e)
            End If
        End If
    End Sub
#End Region
#End Region
#End Region

    Private oCertificateSelector As New CertificateSelector

    Public ReadOnly Property CertificateSelector() As CertificateSelector
        Get
            Return oCertificateSelector
        End Get
    End Property

    Private oXmlSigner As XmlSigner
    Public ReadOnly Property XmlSigner() As XmlSigner
        Get
            If oXmlSigner Is Nothing Then
                ' Built lazily on the same selector instance, so the certificate chosen through
                ' CertificateSelector is the one used for signing.
                oXmlSigner = New XmlSigner(oCertificateSelector)
            End If
            Return oXmlSigner
        End Get
    End Property

    Private oWs As WS
    Public ReadOnly Property Ws() As WS
        Get
            ' Stays Nothing until SetCidade gets a recognised code.
            Return oWs
        End Get
    End Property

    Public Sub SetCidade(ByVal cidade As String)
        Debug.Print("Cidade:" & cidade)

        ' No Case Else: a code matched by none of these (the match is exact and case-sensitive)
        ' leaves oWs as it was, which is Nothing if no earlier call matched.
        Select Case cidade
            Case "SSA"
                oWs = New WsSSA(oCertificateSelector)
            Case "BH"
                oWs = New WsBH(oCertificateSelector)
            Case "RJ"
                oWs = New WsRJ(oCertificateSelector)
            Case "SP"
                oWs = New WsSP(oCertificateSelector)
            Case "ARACAJU"
                oWs = New WsARACAJU(oCertificateSelector)
            Case "SINOP"
                oWs = New WSSINOP(oCertificateSelector)
            Case "FEIRA"
                oWs = New WsFeiraSantana(oCertificateSelector)
            Case "DF"
                oWs = New WSDF(oCertificateSelector)
            Case "TERESINA"
                oWs = New WsTeresina(oCertificateSelector)
            ' These three codes share one service class.
            Case "SAOROQUE", "CONQUISTA", "AL"
                oWs = New WsGinfes(oCertificateSelector)
            Case "NATAL"
                oWs = New WsNatal(oCertificateSelector)
        End Select

        Debug.Print("WS is null?=" & IsNothing(oWs))
        Debug.Print("Error=" & Err.Description)

        ' This runs even when no city matched, and reading XmlSigner here creates the signer if it
        ' does not exist yet.
        Me.XmlSigner.cidade = cidade
    End Sub

    Public Function GetVersio() As String
        Return LbVersion.Text
    End Function

    Public Function GetBuild() As Integer
        ' Throws if the label text is not an integer; with the designer text "38" this returns 38.
        Return Integer.Parse(LbBuild.Text)
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub


End Class
