' Stand-in for Rhino: creates the plug-in class of the given assembly and loads it.
Imports SelteRenCommons_RH7.SelteRen

Module Host
    Sub Main(args As String())
        Dim plugIn As Selteren_PluginAbstractClass = Activator.CreateInstance(Reflection.Assembly.LoadFrom(args(0)).GetTypes().First(Function(t) t.IsSubclassOf(GetType(Selteren_PluginAbstractClass))))
        Dim errorMessage = ""
        Console.WriteLine(If(plugIn.OnLoad(errorMessage), "Loaded", "Load failed: " & errorMessage))
    End Sub
End Module
