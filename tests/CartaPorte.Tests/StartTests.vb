Imports System.Reflection
Imports Xunit

''' <summary>The start: "login password KEY [p1 …]" runs that menu option with p1… and ends.</summary>
Public Class StartTests

    Private Shared Sub Start(ParamArray args As String())
        ' MyApplication is not public, so it is fetched by name from the program's assembly, and
        ' Main is invoked by reflection with the argument array as its single parameter.
        Dim application = GetType(CartaPorte.Classes.CLS_MenuOption).Assembly.GetType("CartaPorte.My.MyApplication")
        application.GetMethod("Main", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(Nothing, New Object() {args})
    End Sub

    <Fact>
    Public Sub AKeyRunsItsOptionWithTheParametersThatFollow()
        Assert.Equal({"No se recibió el Id del complemento Carta Porte."}, Answering(Sub() Start("admin", "admin", "CPAX")))
        ' The key is matched regardless of case and surrounding spaces: " cpax " runs CPAX, which
        ' then rejects "x" as its Id.
        Assert.Equal({"Id del complemento Carta Porte no es válido: x"}, Answering(Sub() Start("admin", "admin", " cpax ", "x")))
        Assert.Equal({"No existe la opción [XYZ]"}, Answering(Sub() Start("admin", "admin", "xyz")))
    End Sub

End Class
