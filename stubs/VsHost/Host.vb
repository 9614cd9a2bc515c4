' Stand-in for the development environment that hosts add-ins, wizards and macros (parts 069, 070, 072):
' its DTE object with a solution of one project read from a project file on disk (its name, kind,
' source files, Import items and references), the active configuration of the project's built
' assembly, the code model of a document taken from that assembly, the output window's pane,
' LaunchWizard and ExecuteCommand; and the site that hands DTE to a macro project's _Startup.
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports EnvDTE
Imports VSLangProj
Imports Members = System.Collections.Generic.Dictionary(Of String, System.Func(Of Object(), Object))

Public Class Host
    Implements Microsoft.Vsa.IVsaSite

    ''' <summary>The environment's DTE object.</summary>
    Public ReadOnly Dte As DTE
    ''' <summary>The text written to the output window's pane.</summary>
    Public ReadOnly Output As New StringBuilder
    ''' <summary>Each command that ExecuteCommand ran, with its arguments.</summary>
    Public ReadOnly Commands As New List(Of String)
    ''' <summary>The project's references: its Reference and PackageReference items, then those added.</summary>
    Public ReadOnly References As New List(Of String)

    Private ReadOnly m_Built As Assembly

    ''' <summary>Opens a solution holding the project of that file, built into that assembly.</summary>
    Public Sub New(ByVal projectFile As String, ByVal built As Assembly)
        m_Built = built
        projectFile = Path.GetFullPath(projectFile)
        Dim ext = Path.GetExtension(projectFile)
        ' MSBuild reads the nearest Directory.Build.props above the project before the project itself.
        Dim items As New List(Of XElement)
        Dim dir = Path.GetDirectoryName(projectFile)
        Do While dir IsNot Nothing AndAlso Not File.Exists(Path.Combine(dir, "Directory.Build.props"))
            dir = Path.GetDirectoryName(dir)
        Loop
        If dir IsNot Nothing Then items.AddRange(XDocument.Load(Path.Combine(dir, "Directory.Build.props")).Descendants("ItemGroup").Where(Function(g) If(CStr(g.Attribute("Condition")), ext).Contains(ext)).Elements())
        items.AddRange(XDocument.Load(projectFile).Descendants("ItemGroup").Elements())
        Dim importItems = items.Where(Function(i) i.Name.LocalName = "Import").Select(Function(i) CStr(i.Attribute("Include"))).ToList()
        References.AddRange(items.Where(Function(i) i.Name.LocalName.EndsWith("Reference")).Select(Function(i) If(i.Name.LocalName = "ProjectReference", Path.GetFileNameWithoutExtension(CStr(i.Attribute("Include")).Replace("\"c, "/"c)), CStr(i.Attribute("Include")))))
        ' The compiled files: the project folder's source files of its language, by name.
        Dim files = Directory.GetFiles(Path.GetDirectoryName(projectFile), "*." & ext.Substring(1, 2))
        Array.Sort(files, StringComparer.Ordinal)

        Dim project As Project = Nothing
        Dim projectItems = files.Select(Function(f) Item(f)).ToList()
        Dim configuration = Automation.Make(Of Configuration)(New Members From {
            {"ConfigurationName", Function(a) m_Built.GetCustomAttribute(Of AssemblyConfigurationAttribute)().Configuration}})
        Dim vsProject = Automation.Make(Of VSProject)(New Members From {
            {"Project", Function(a) project},
            {"Imports", Function(a) Automation.Make(Of [Imports])(New Members From {
                {"Item", Function(a2) importItems(CInt(a2(0)) - 1)}})},
            {"References", Function(a) Automation.Make(Of References)(New Members From {
                {"Add", Function(a2) AddReference(CStr(a2(0)))}})}})
        project = Automation.Make(Of Project)(New Members From {
            {"Name", Function(a) Path.GetFileNameWithoutExtension(projectFile)},
            {"Kind", Function(a) If(ext = ".vbproj", PrjKind.prjKindVBProject, PrjKind.prjKindCSharpProject)},
            {"Object", Function(a) vsProject},
            {"ProjectItems", Function(a) Collection(Of ProjectItems)(projectItems)},
            {"ConfigurationManager", Function(a) Automation.Make(Of ConfigurationManager)(New Members From {
                {"ActiveConfiguration", Function(a2) configuration}})}})
        Dim solution = Automation.Make(Of Solution)(New Members From {
            {"Projects", Function(a) Collection(Of Projects)(New List(Of Object) From {project})}})
        Dim pane = Automation.Make(Of OutputWindowPane)(New Members From {
            {"OutputString", Function(a) Output.Append(CStr(a(0)))}})
        Dim outputWindow = Automation.Make(Of Window)(New Members From {
            {"Object", Function(a) Automation.Make(Of OutputWindow)(New Members From {{"ActivePane", Function(a2) pane}})}})
        ' The active document is the first item's, the one open in the editor.
        Dte = Automation.Make(Of DTE)(New Members From {
            {"Solution", Function(a) solution},
            {"ActiveDocument", Function(a) CType(projectItems(0), ProjectItem).Document},
            {"Windows", Function(a) Automation.Make(Of Windows)(New Members From {
                {"Item", Function(a2)
                             If CStr(a2(0)) <> Constants.vsWindowKindOutput Then Throw New ArgumentException("No window " & CStr(a2(0)))
                             Return outputWindow
                         End Function}})},
            {"ExecuteCommand", Function(a)
                                   Commands.Add(Trim(a(0) & " " & a(1)))
                                   Return Nothing
                               End Function},
            {"LaunchWizard", Function(a) LaunchWizard(CStr(a(0)), CType(a(1), Object()))}})
    End Sub

    ''' <summary>A collection of automation objects: Item(n) counts from one, as the environment's do.</summary>
    Private Shared Function Collection(Of T)(ByVal objects As List(Of Object)) As T
        Return Automation.Make(Of T)(New Members From {
            {"Item", Function(a) objects(CInt(a(0)) - 1)},
            {"GetEnumerator", Function(a) objects.GetEnumerator()}})
    End Function

    ''' <summary>The project item of a source file, with its document and file code model.</summary>
    Private Function Item(ByVal file As String) As Object
        Dim projectItem As ProjectItem = Nothing
        Dim document = Automation.Make(Of Document)(New Members From {
            {"FullName", Function(a) file}, {"ProjectItem", Function(a) projectItem}})
        projectItem = Automation.Make(Of ProjectItem)(New Members From {
            {"Name", Function(a) Path.GetFileName(file)},
            {"Document", Function(a) document},
            {"FileCodeModel", Function(a) Automation.Make(Of FileCodeModel)(New Members From {
                {"CodeElements", Function(a2) CodeElements(file, projectItem)}})}})
        Return projectItem
    End Function

    ''' <summary>The code elements of the types that a source file declares, as the built assembly holds them.</summary>
    Private Function CodeElements(ByVal file As String, ByVal projectItem As ProjectItem) As CodeElements
        Dim declared = Regex.Matches(IO.File.ReadAllText(file), "^\s*(?:(?:Public|Friend|Private|Partial|MustInherit|NotInheritable)\s+)*(?:Class|Module|Structure|Interface|Enum)\s+(\w+)", RegexOptions.Multiline Or RegexOptions.IgnoreCase).
            Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
        Return Collection(Of CodeElements)(m_Built.GetTypes().Where(Function(t) Not t.IsNested AndAlso declared.Contains(t.Name)).
            Select(Function(t) Element(t, projectItem)).ToList())
    End Function

    ''' <summary>The code element of a type or member; a type's Members are its declared members.</summary>
    Private Function Element(ByVal member As MemberInfo, ByVal projectItem As ProjectItem) As Object
        Dim type = TryCast(member, Type)
        Dim name = member.Name
        Dim kind As vsCMElement
        Select Case member.MemberType
            Case MemberTypes.Method : kind = vsCMElement.vsCMElementFunction
            Case MemberTypes.Property : kind = vsCMElement.vsCMElementProperty
            Case MemberTypes.Event : kind = vsCMElement.vsCMElementEvent
            Case MemberTypes.Field
                kind = vsCMElement.vsCMElementVariable
                ' A WithEvents variable is compiled to a field behind a property of its own name.
                Dim through = member.GetCustomAttribute(Of Runtime.CompilerServices.AccessedThroughPropertyAttribute)()
                If through IsNot Nothing Then name = through.PropertyName
            Case Else
                kind = If(type.IsEnum, vsCMElement.vsCMElementEnum, If(type.IsInterface, vsCMElement.vsCMElementInterface,
                    If(type.IsValueType, vsCMElement.vsCMElementStruct, If(type.IsSubclassOf(GetType([Delegate])), vsCMElement.vsCMElementDelegate,
                    If(type.IsDefined(GetType(Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute)), vsCMElement.vsCMElementModule, vsCMElement.vsCMElementClass)))))
        End Select
        Dim members As New Members From {
            {"Name", Function(a) name}, {"Kind", Function(a) kind},
            {"IsCodeType", Function(a) type IsNot Nothing}, {"ProjectItem", Function(a) projectItem}}
        If type Is Nothing Then Return Automation.Make(Of CodeElement)(members)
        Dim declaredMembers = type.GetMembers(BindingFlags.DeclaredOnly Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance)
        ' Accessors and the properties behind WithEvents variables are no elements of the source.
        Dim backed = declaredMembers.Select(Function(m) m.GetCustomAttribute(Of Runtime.CompilerServices.AccessedThroughPropertyAttribute)()).Where(Function(t) t IsNot Nothing).Select(Function(t) t.PropertyName).ToList()
        Dim shown = declaredMembers.Where(Function(m) Not (m.MemberType = MemberTypes.Constructor OrElse (TypeOf m Is MethodInfo AndAlso CType(m, MethodInfo).IsSpecialName) OrElse
            (m.MemberType = MemberTypes.Property AndAlso backed.Contains(m.Name)) OrElse
            (m.IsDefined(GetType(Runtime.CompilerServices.CompilerGeneratedAttribute)) AndAlso Not m.IsDefined(GetType(Runtime.CompilerServices.AccessedThroughPropertyAttribute)))))
        members.Add("Members", Function(a) Collection(Of CodeElements)(shown.Select(Function(m) Element(m, projectItem)).ToList()))
        Return Automation.Make(Of CodeTypeElement)(members)
    End Function

    ''' <summary>The code element of a type: the macros read its Members by late binding.</summary>
    Public Interface CodeTypeElement
        Inherits CodeElement
        ReadOnly Property Members As CodeElements
    End Interface

    Private Function AddReference(ByVal name As String) As Reference
        If Not References.Contains(name) Then References.Add(name)
        Return Automation.Make(Of Reference)(New Members From {{"Name", Function(a) name}})
    End Function

    ''' <summary>
    ''' Runs the wizard that a .vsz file names (its Wizard=ProgId line; its Param= lines are the
    ''' custom parameters) with the context parameters given, and returns its result.
    ''' </summary>
    Private Function LaunchWizard(ByVal vszFile As String, ByVal contextParams As Object()) As wizardResult
        Dim lines = File.ReadAllLines(vszFile)
        Dim progId = lines.First(Function(l) l.StartsWith("Wizard=")).Substring(7)
        Dim customParams = lines.Where(Function(l) l.StartsWith("Param=")).Select(Function(l) CObj(l.Substring(6))).ToArray()
        Dim wizard = CType(Activator.CreateInstance(AppDomain.CurrentDomain.GetAssemblies().SelectMany(Function(asm) asm.GetTypes()).
            First(Function(t) If(t.GetCustomAttribute(Of Runtime.InteropServices.ProgIdAttribute)()?.Value, t.FullName) = progId)), IDTWizard)
        Dim result As wizardResult
        wizard.Execute(Dte, IntPtr.Zero, contextParams, customParams, result)
        Return result
    End Function

    ''' <summary>The site gives no event sources: wrapping one needs a COM object.</summary>
    Public Function GetEventSourceInstance(ByVal itemName As String, ByVal eventSourceName As String) As Object Implements Microsoft.Vsa.IVsaSite.GetEventSourceInstance
        Return Nothing
    End Function

    Public Function GetGlobalInstance(ByVal name As String) As Object Implements Microsoft.Vsa.IVsaSite.GetGlobalInstance
        If name = "DTE" Then Return Dte
        Throw New ArgumentException("No global object " & name)
    End Function

End Class
