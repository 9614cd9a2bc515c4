Imports System.Threading
Imports System.Reflection
Imports System.Reflection.Emit

Public Class Form1

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DynamicType.Test()
    End Sub
End Class

Public Class DynamicType
    Public Shared Sub Test()
        Dim NewType As Type = CreateType(Thread.GetDomain, AssemblyBuilderAccess.Run)
        ' The argument array must match ConstructorParams, exactly one String, or no
        ' constructor is found.
        Dim NewObject = Activator.CreateInstance(NewType, New Object() {"Its a brave new world!"})
        Dim value = NewType.InvokeMember("Text", BindingFlags.GetField, Nothing, NewObject, Nothing)
        MsgBox(value)
    End Sub

    'Dynamically create a public type AClass with a public String
    'field Text and a constructor that sets Text to its argument.

    Public Shared Function CreateType(ByVal Domain As AppDomain, _
        ByVal Access As AssemblyBuilderAccess) As System.Type
        Dim TypeBuilder As TypeBuilder
        Dim AConstructor As ConstructorBuilder
        Dim AField As FieldBuilder
        Dim ModuleBuilder As ModuleBuilder
        Dim AssemblyName As New AssemblyName
        Dim anILGenerator As ILGenerator
        Dim aconstructorinfo As System.Reflection.ConstructorInfo

        Dim ConstructorParams() As System.Type
        AssemblyName.Name = "EmitAssembly"
        Dim AssemblyBuilder As AssemblyBuilder = _
       Domain.DefineDynamicAssembly(AssemblyName, Access)
        ModuleBuilder = AssemblyBuilder.DefineDynamicModule("EmitModule")
        TypeBuilder = ModuleBuilder.DefineType("AClass", TypeAttributes.Public)
        AField = TypeBuilder.DefineField("Text", GetType(String), _
            FieldAttributes.Public)

        'Create constructor - notice that while the Public Sub New
        'declaration is missing, we can still pass this as parameter
        'to the DefineConstructor method
        ConstructorParams = New System.Type() {GetType(String)}
        AConstructor = TypeBuilder.DefineConstructor( _
            MethodAttributes.Public, _
                CallingConventions.Standard, ConstructorParams)

        'Get ILGenerator which we'll use for the code
        anILGenerator = AConstructor.GetILGenerator()
        'Call the default parent constructor
        anILGenerator.Emit(OpCodes.Ldarg_0)
        aconstructorinfo = GetType(Object).GetConstructor(Type.EmptyTypes)
        ' Argument 0 is the new instance, so Object's parameterless constructor runs on it
        ' before any field is set.
        anILGenerator.Emit(OpCodes.Call, aconstructorinfo)

        'Set parameter as field value
        anILGenerator.Emit(OpCodes.Ldarg_0)
        ' Stfld pops the value above the target object, so the instance must be loaded before
        ' the String argument.
        anILGenerator.Emit(OpCodes.Ldarg_1)
        anILGenerator.Emit(OpCodes.Stfld, AField)

        ' The IL body must end with ret, or the constructor is not valid code.
        anILGenerator.Emit(OpCodes.Ret)
        ' Baking the type ends the builder's edits. Each click defines another run-only
        ' assembly named EmitAssembly, and it stays loaded for the life of the domain.
        Return TypeBuilder.CreateType()

    End Function 'CreateType

End Class 'DynamicType
