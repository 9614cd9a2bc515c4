' Host-side bootstrap for the macro project. The host gives it a site, a title and a window
' handle, then calls Startup. Startup asks the site for each named event source in
' EnvironmentEvents, wraps each as its EnvDTE type, and finally fetches the global DTE. Shutdown
' releases the site and clears the same globals, which detaches the handlers. The class also acts
' as the VB runtime host and as a window owner, so dialogs opened by macros can be parented to the
' stored handle and use the stored title.
Imports System.Windows.Forms
Imports Microsoft.Vsa
Imports System.Runtime.InteropServices
Imports EnvDTE

Public Class _Startup
    Implements Microsoft.VisualBasic.CompilerServices.IVbHost
    Implements System.Windows.Forms.IWin32Window


#Region " IVbHost Interface Implementation "


#Region " Member Variables "

    ''' <summary>
    ''' Source of every event object and of the DTE global during Startup.
    ''' </summary>
    Public m_pSite As Microsoft.Vsa.IVsaSite
    Public m_strTitle As String
    ''' <summary>
    ''' Window handle exposed by both GetParentWindow and the IWin32Window Handle property.
    ''' </summary>
    Public m_Handle As System.IntPtr
    Public m_VBHost As Microsoft.VisualBasic.CompilerServices.HostServices

#End Region

    Public Sub SetSite(ByVal o As Microsoft.Vsa.IVsaSite)
        m_pSite = o
    End Sub

    Public Sub SetTitle(ByVal str As String)
        m_strTitle = str
    End Sub

    ''' <summary>
    ''' A zero value becomes IntPtr.Zero, which makes GetParentWindow return Nothing instead of this
    ''' object.
    ''' </summary>
    Public Sub SetHandle(ByVal int As Integer)
        m_Handle = New System.IntPtr(int)
    End Sub

    ''' <summary>
    ''' Registers this instance as the Visual Basic runtime host, so runtime dialogs such as MsgBox
    ''' can query GetParentWindow and GetWindowTitle.
    ''' </summary>
    Public Sub PushVBHostIntoLibrary()
        m_VBHost = New Microsoft.VisualBasic.CompilerServices.HostServices
        Microsoft.VisualBasic.CompilerServices.HostServices.VBHost = Me
    End Sub

    ''' <summary>
    ''' With no handle set, the function falls through and returns Nothing, leaving dialogs without
    ''' an owner window.
    ''' </summary>
    Public Function GetParentWindow() As System.Windows.Forms.IWin32Window Implements Microsoft.VisualBasic.CompilerServices.IVbHost.GetParentWindow
        If Not m_Handle.Equals(System.IntPtr.Zero) Then
            Return Me
        End If
    End Function

    Public Function GetWindowTitle() As String Implements Microsoft.VisualBasic.CompilerServices.IVbHost.GetWindowTitle
        GetWindowTitle = m_strTitle
    End Function

    ReadOnly Property Handle() As IntPtr Implements IWin32Window.Handle
        Get
            Handle = m_Handle
        End Get
    End Property


#End Region


    Sub StartupHelper()
    End Sub

    Sub ShutdownHelper()
    End Sub


    ''' <summary>
    ''' SetSite must run first, since every step below reads m_pSite.
    ''' </summary>
    Public Sub Startup()
        'Initialize global variables that use event handlers
        Call StartupHelper()

        Dim objTemp As Object

        ' Each source is looked up by module and field name. A Nothing result leaves that field
        ' unset, so its handlers never fire.
        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "DebuggerEvents")
        If Not (objTemp Is Nothing) Then
            ' CreateWrapperOfType gives the raw COM object a wrapper of the EnvDTE event type, so
            ' the CType into the typed WithEvents field succeeds and handlers can attach. Clearing
            ' objTemp drops the untyped reference.
            EnvironmentEvents.DebuggerEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(DebuggerEvents)), DebuggerEvents)
            objTemp = Nothing
        End If

        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "MiscFilesEvents")
        If Not (objTemp Is Nothing) Then
            EnvironmentEvents.MiscFilesEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(ProjectItemsEvents)), ProjectItemsEvents)
            objTemp = Nothing
        End If

        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "SolutionItemsEvents")
        If Not (objTemp Is Nothing) Then
            EnvironmentEvents.SolutionItemsEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(ProjectItemsEvents)), ProjectItemsEvents)
            objTemp = Nothing
        End If

        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "SolutionEvents")
        If Not (objTemp Is Nothing) Then
            EnvironmentEvents.SolutionEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(SolutionEvents)), SolutionEvents)
            objTemp = Nothing
        End If

        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "BuildEvents")
        If Not (objTemp Is Nothing) Then
            EnvironmentEvents.BuildEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(BuildEvents)), BuildEvents)
            objTemp = Nothing
        End If

        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "SelectionEvents")
        If Not (objTemp Is Nothing) Then
            EnvironmentEvents.SelectionEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(SelectionEvents)), SelectionEvents)
            objTemp = Nothing
        End If

        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "OutputWindowEvents")
        If Not (objTemp Is Nothing) Then
            EnvironmentEvents.OutputWindowEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(OutputWindowEvents)), OutputWindowEvents)
            objTemp = Nothing
        End If

        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "FindEvents")
        If Not (objTemp Is Nothing) Then
            EnvironmentEvents.FindEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(FindEvents)), FindEvents)
            objTemp = Nothing
        End If

        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "TaskListEvents")
        If Not (objTemp Is Nothing) Then
            EnvironmentEvents.TaskListEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(TaskListEvents)), TaskListEvents)
            objTemp = Nothing
        End If

        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "WindowEvents")
        If Not (objTemp Is Nothing) Then
            EnvironmentEvents.WindowEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(WindowEvents)), WindowEvents)
            objTemp = Nothing
        End If

        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "DocumentEvents")
        If Not (objTemp Is Nothing) Then
            EnvironmentEvents.DocumentEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(DocumentEvents)), DocumentEvents)
            objTemp = Nothing
        End If

        objTemp = m_pSite.GetEventSourceInstance("EnvironmentEvents", "DTEEvents")
        If Not (objTemp Is Nothing) Then
            EnvironmentEvents.DTEEvents = CType(Marshal.CreateWrapperOfType(objTemp, GetType(DTEEvents)), DTEEvents)
            objTemp = Nothing
        End If

        ' DTE is fetched last and cast directly, without a wrapper, into the global that the demo
        ' modules use.
        objTemp = m_pSite.GetGlobalInstance("DTE")
        _ApplicationObjects.DTE = CType(objTemp, EnvDTE._DTE)
    End Sub

    ''' <summary>
    ''' The site is released only when it is a COM object, because ReleaseComObject throws for a
    ''' managed one.
    ''' </summary>
    Public Sub Shutdown()
        If (m_pSite IsNot Nothing) Then
            If Marshal.IsComObject(m_pSite) Then
                Marshal.ReleaseComObject(m_pSite)
            End If
        End If

        'Clean up any global variables
        Call ShutdownHelper()

        ' Setting each WithEvents field to Nothing detaches its handlers, in the same order
        ' Startup assigned them. The DTE global is cleared last.
        EnvironmentEvents.DebuggerEvents = Nothing
        EnvironmentEvents.MiscFilesEvents = Nothing
        EnvironmentEvents.SolutionItemsEvents = Nothing
        EnvironmentEvents.SolutionEvents = Nothing
        EnvironmentEvents.BuildEvents = Nothing
        EnvironmentEvents.SelectionEvents = Nothing
        EnvironmentEvents.OutputWindowEvents = Nothing
        EnvironmentEvents.FindEvents = Nothing
        EnvironmentEvents.TaskListEvents = Nothing
        EnvironmentEvents.WindowEvents = Nothing
        EnvironmentEvents.DocumentEvents = Nothing
        EnvironmentEvents.DTEEvents = Nothing
        _ApplicationObjects.DTE = Nothing

    End Sub

End Class
