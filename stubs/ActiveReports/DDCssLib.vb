' Stands in for DataDynamics ActiveReports 6 (DDCssLib): the report style sheet.
Namespace DDCssLib

    ''' <summary>A named style rule; the "Normal" rule gives the controls' default font.</summary>
    Public Class StyleSheetRule
        Public Sub New(ByVal ruleText As String, ByVal name As String)
            Me.New(ruleText, name, Nothing)
        End Sub

        Public Sub New(ByVal ruleText As String, ByVal name As String, ByVal baseName As String)
            Me.RuleText = ruleText
            Me.Name = name
            Me.BaseName = baseName
        End Sub

        Public ReadOnly Property RuleText As String
        Public ReadOnly Property Name As String
        Public ReadOnly Property BaseName As String
    End Class

    Public Class StyleSheet
        Private ReadOnly _rules As New List(Of StyleSheetRule)

        Public Sub Add(ByVal rule As StyleSheetRule)
            _rules.Add(rule)
        End Sub

        ''' <summary>The rule text of the named rule, or "" when there is none.</summary>
        Public Function GetRuleText(ByVal name As String) As String
            Dim rule = _rules.Find(Function(r) r.Name = name)
            Return If(rule Is Nothing, "", rule.RuleText)
        End Function
    End Class

End Namespace
