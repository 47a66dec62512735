' acad.exe, the stand-in for AutoCAD's program: it loads the add-in named on its command line,
' calls Initialize on each IExtensionApplication, then runs what is typed at the Command: prompt.
Imports System.Reflection
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime

Public Module Host

    <STAThread>
    Public Sub Main(args As String())
        ' AutoCAD is a native program, so its add-ins see no managed entry assembly; a domain of
        ' its own gives them the same here.
        Dim domain As AppDomain = AppDomain.CreateDomain("AutoCAD", Nothing, AppDomain.CurrentDomain.SetupInformation)
        domain.SetData("addin", IO.Path.GetFullPath(args(0)))
        domain.DoCallBack(AddressOf Run)
    End Sub

    Private Sub Run()
        Dim addin As Assembly = Assembly.LoadFrom(CStr(AppDomain.CurrentDomain.GetData("addin")))
        ' What the add-in ships beside it is found there, whatever version is asked for.
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(sender, e)
                Dim file As String = IO.Path.Combine(IO.Path.GetDirectoryName(addin.Location), New AssemblyName(e.Name).Name & ".dll")
                Return If(IO.File.Exists(file), Assembly.LoadFrom(file), Nothing)
            End Function
        Dim apps = (From t In addin.GetTypes() Where GetType(IExtensionApplication).IsAssignableFrom(t) AndAlso Not t.IsAbstract
                    Select CType(Activator.CreateInstance(t), IExtensionApplication)).ToList()
        Dim commands = (From t In addin.GetTypes() From m In t.GetMethods() Let a = m.GetCustomAttribute(Of CommandMethodAttribute)()
                        Where a IsNot Nothing Select a.GlobalName, m).ToDictionary(Function(c) c.GlobalName.ToUpperInvariant(), Function(c) c.m)
        For Each app In apps
            app.Initialize()
        Next
        Do
            Console.Write("Command: ")
            Dim words() As String = If(Console.ReadLine(), "QUIT").Trim().Split(New Char() {" "c}, 2)
            Dim name As String = words(0).ToUpperInvariant()
            Dim cmd As MethodInfo = Nothing
            If name = "QUIT" Then
                For Each app In apps
                    app.Terminate()
                Next
                Return
            ElseIf commands.TryGetValue(name, cmd) Then
                Try
                    cmd.Invoke(If(cmd.IsStatic, Nothing, Activator.CreateInstance(cmd.DeclaringType)), Nothing)
                Catch ex As TargetInvocationException
                    Console.WriteLine(ex.InnerException.ToString())
                End Try
            ElseIf name = "LAYER" AndAlso words.Length = 2 Then
                Application.DocumentManager.MdiActiveDocument.Database.AddLayer(words(1).Trim())
            ElseIf name = "SUPPORTPATH" Then
                Console.WriteLine(CType(Application.AcadApplication, AcadApplication).Preferences.Files.SUPPORTPATH)
            ElseIf Core.Application.Variables.ContainsKey(name) Then
                Console.WriteLine(Core.Application.GetSystemVariable(name))
            ElseIf name <> "" Then
                Console.WriteLine("Unknown command """ & name & """.")
            End If
        Loop
    End Sub

End Module
