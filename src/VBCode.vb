' Compiles Visual Basic source text at run time into an in-memory library and calls its methods
' through reflection. A constructor given library names stores them as the import list and sets
' the compiler parameters. Compile(String) wraps the method text in Imports lines plus a namespace
' and class named by DefaultNamespace and DefaultClass. It then hands the text to
' Compile(StringBuilder), which builds the assembly and creates an instance of that class, or
' throws with every error as text. Run calls a public method by name on that instance, so a
' successful Compile must come first.
#Region " Imports "

Imports System
Imports System.Text
Imports System.Reflection
Imports System.CodeDom.Compiler
Imports Microsoft.VisualBasic

#End Region

Public Class VBCode
    Public Libraries As System.Collections.Generic.List(Of String)
    Public CompilerParamenters As CompilerParameters = New CompilerParameters()
    Public CompilerResults As CompilerResults
    Public CompilerErrors As CompilerErrorCollection
    Public FilterProcess As String = ""
    Public FilterProcessEnd As String = ""
    Public FilterSetPixel As String = ""
    Public FilterEndPixel As String = ""
    Public ClassInstance As Object
    Public Assembly As System.Reflection.Assembly
    Public ClassCode As String

    Public DefaultNamespace As String = "Script"
    Public DefaultClass As String = "Main"

#Region " Constructors "
    ''' <summary>
    ''' Leaves Libraries unset, and Compile(String) walks that list, so it expects one of the other
    ''' constructors.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Sub New(ByVal aLibraries() As String)
        Me.InitializeCompiler(aLibraries)
    End Sub
    Public Sub New(ByVal aLibraries() As String, ByVal Code As String)
        Me.InitializeCompiler(aLibraries)
        Me.Compile(Code)
    End Sub
#End Region

#Region " Methods "
    Private Sub InitializeCompiler(ByVal aLibraries() As String)

        Libraries = New System.Collections.Generic.List(Of String)
        For Each Library As String In aLibraries
            Libraries.Add(Library)
        Next
        With CompilerParamenters
            .GenerateInMemory = True
            ' MainClass is fixed here, so later changes to DefaultNamespace or DefaultClass alter
            ' the generated code but not the type name CreateInstance looks for.
            .MainClass = DefaultNamespace & "." & DefaultClass
            .ReferencedAssemblies.Add("system.dll")
            .ReferencedAssemblies.Add("system.drawing.dll")
            .ReferencedAssemblies.Add("microsoft.visualbasic.dll")
            ' /t:library needs no entry point, and /removeintchecks+ lets integer overflow in
            ' compiled code wrap instead of throwing.
            .CompilerOptions = "/t:library /removeintchecks+ /optimize+"
        End With
    End Sub
    Public Function Run(ByVal Method As String, ByVal ParamArray Paramenters() As Object) As Object
        ' GetMethod matches public members by name only, so an overloaded name raises
        ' AmbiguousMatchException and an unknown name fails on Nothing.
        Return ClassInstance.GetType().GetMethod(Method).Invoke(ClassInstance, Paramenters)
    End Function
    Public Function Compile(ByVal sMethods As String) As Boolean
        Dim CompilerCode As New StringBuilder

        For Each Library As String In Libraries
            CompilerCode.AppendLine("Imports " & Library)
        Next
        ' For libraries {"System.Drawing"}, the text reads Imports System.Drawing, Namespace
        ' Script, Class Main, the methods, End Class, End Namespace.
        CompilerCode.AppendLine("Namespace " & DefaultNamespace)
        CompilerCode.AppendLine("Class " & DefaultClass)
        CompilerCode.AppendLine(sMethods)
        CompilerCode.AppendLine("End Class")
        CompilerCode.AppendLine("End Namespace")
        ' Only True comes back, because the other overload either succeeds or throws.
        If Me.Compile(CompilerCode) Then Return True
    End Function
    Public Function Compile(ByVal oModuleCode As StringBuilder) As Boolean
        Dim VBProv As New VBCodeProvider

        CompilerResults = VBProv.CompileAssemblyFromSource(CompilerParamenters, New String() {oModuleCode.ToString()})
        CompilerErrors = CompilerResults.Errors

        If CompilerErrors.Count = 0 Then

            Assembly = CompilerResults.CompiledAssembly
            ClassInstance = Assembly.CreateInstance(CompilerParamenters.MainClass)

            Return True

        Else

            ' Errors also holds warnings, so any entry at all makes this throw.
            Throw New Exception(ConvertToText(CompilerErrors))

        End If
    End Function

    Private Function ConvertToText(ByVal List As CompilerErrorCollection) As String
        Dim singleError As CompilerError
        Dim sBuilder As New StringBuilder

        For Each singleError In List
            ' Reported line numbers count the generated Imports and Namespace lines, not only the
            ' caller's method text.
            sBuilder.AppendLine(singleError.ErrorNumber & " in line " & singleError.Line & ", column " & singleError.Column & ": " & singleError.ErrorText)
        Next

        Return sBuilder.ToString()
    End Function

#End Region

End Class
