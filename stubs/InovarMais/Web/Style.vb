' Stand-in for the shared core library's looks by name (InovarMais.Core.Web.Style): a control's CustomTemplate names a routine of the program's styler for its kind of control, which gives it that look.
Imports System.Reflection
Imports Gizmox.WebGUI.Forms

Namespace Global.InovarMais.Core.Web.Style

    Public Interface IStyle
        Sub Apply(c As Control)
        Sub ForceApply(c As Control)
    End Interface

    ''' <summary>A styler for controls of type T: its routines, found by the template's name, take one T.</summary>
    Public MustInherit Class BaseStyle(Of T)
        Protected MustOverride Sub ApplyDefaultStyles(c As T)

        ''' <summary>The default look, then the routine the control's CustomTemplate names, if this styler has one.</summary>
        Public Sub Apply(c As Control)
            ApplyDefaultStyles(CType(CObj(c), T))
            If String.IsNullOrEmpty(c.CustomTemplate) Then Return
            Dim rotina = Me.GetType().GetMethod(c.CustomTemplate, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, {GetType(T)}, Nothing)
            If rotina IsNot Nothing Then rotina.Invoke(Me, {c})
        End Sub

        Public Sub ForceApply(c As Control)
            Apply(c)
        End Sub
    End Class

    ''' <summary>The program's stylers (every IStyle of the loaded assemblies), each used for the controls of its type.</summary>
    Public Module Estilos
        Private _estilos As List(Of KeyValuePair(Of Type, IStyle))

        Private Function Todos() As List(Of KeyValuePair(Of Type, IStyle))
            If _estilos Is Nothing Then
                _estilos = (From a In AppDomain.CurrentDomain.GetAssemblies() Where Not a.IsDynamic
                            From t In a.GetTypes() Where Not t.IsAbstract AndAlso GetType(IStyle).IsAssignableFrom(t) AndAlso t.BaseType IsNot Nothing AndAlso t.BaseType.IsGenericType
                            Select New KeyValuePair(Of Type, IStyle)(t.BaseType.GetGenericArguments()(0), CType(Activator.CreateInstance(t), IStyle))).ToList()
            End If
            Return _estilos
        End Function

        ''' <summary>Gives the control the look of its template, through the styler of the nearest type it is.</summary>
        Public Sub Aplica(c As Control)
            Dim estilo = Todos().Where(Function(e) e.Key.IsInstanceOfType(c)).OrderByDescending(Function(e) Profundidade(e.Key)).Select(Function(e) e.Value).FirstOrDefault()
            If estilo IsNot Nothing Then estilo.Apply(c)
        End Sub

        Private Function Profundidade(t As Type) As Integer
            Return If(t.BaseType Is Nothing, 0, 1 + Profundidade(t.BaseType))
        End Function

        ''' <summary>The control and every control inside it.</summary>
        Public Sub AplicaATodos(c As System.Windows.Forms.Control)
            If TypeOf c Is Control Then Aplica(CType(c, Control))
            For Each filho As System.Windows.Forms.Control In c.Controls
                AplicaATodos(filho)
            Next
        End Sub
    End Module
End Namespace
