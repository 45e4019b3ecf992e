Imports System.Resources

''' <summary>Every form in the build opens without a resource error.</summary>
Public Class FormulariosTests

    ''' <summary>
    ''' Only missing-resource errors fail this test; any other exception a form throws while it is
    ''' built is ignored.
    ''' </summary>
    <Fact>
    Public Sub TodoFormularioCarregaSeusRecursos()
        Dim falhas As New List(Of String)
        ' This takes every non-abstract Form subclass in the assembly that holds FrmPrincipal, so
        ' a new form is checked without being listed here.
        For Each tipo In GetType(FrmPrincipal).Assembly.GetTypes().Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not t.IsAbstract)
            Try
                CType(Activator.CreateInstance(tipo, True), Form).Dispose()
            Catch ex As Exception
                ' An error thrown inside a constructor arrives wrapped, so the whole
                ' InnerException chain is searched.
                Dim causa As Exception = ex
                While causa IsNot Nothing
                    If TypeOf causa Is MissingManifestResourceException Then falhas.Add(tipo.Name & ": " & causa.Message)
                    causa = causa.InnerException
                End While
            End Try
        Next
        ' Failures are collected first, so one run names every broken form at once.
        Assert.Empty(falhas)
    End Sub

End Class
