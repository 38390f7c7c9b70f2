' Stands in for the Crystal Reports viewer (CrystalDecisions.Windows.Forms.CrystalReportViewer) and the
' parameter classes of CrystalDecisions.Shared (ParameterFields, ParameterField,
' ParameterDiscreteValue), written from frmPrintSara and frmPrintFile. The report engine is not here
' and the .rpt file is not opened: the viewer is a read-only text box that lists the report's file
' name (ReportSource) and each parameter name with its values (ParameterFieldInfo), one to a line,
' so a user and a test can read what the report would have printed.

Namespace CrystalDecisions.[Shared]

    Public Class ParameterDiscreteValue
        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits System.Collections.ObjectModel.Collection(Of ParameterDiscreteValue)
    End Class

    Public Class ParameterField
        Public Property ParameterFieldName As String = ""
        Public ReadOnly Property CurrentValues As New ParameterValues
    End Class

    Public Class ParameterFields
        Inherits System.Collections.ObjectModel.Collection(Of ParameterField)
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits Global.System.Windows.Forms.TextBox

        Private m_reportSource As Object
        Private m_parameters As CrystalDecisions.Shared.ParameterFields

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean = True

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = Global.System.Windows.Forms.ScrollBars.Both
            WordWrap = False
        End Sub

        Public Property ReportSource As Object
            Get
                Return m_reportSource
            End Get
            Set(ByVal v As Object)
                m_reportSource = v
                ShowReport()
            End Set
        End Property

        Public Property ParameterFieldInfo As CrystalDecisions.Shared.ParameterFields
            Get
                Return m_parameters
            End Get
            Set(ByVal v As CrystalDecisions.Shared.ParameterFields)
                m_parameters = v
                ShowReport()
            End Set
        End Property

        Private Sub ShowReport()
            Dim lines As New List(Of String)
            lines.Add("Report: " & If(m_reportSource Is Nothing, "", m_reportSource.ToString()))
            If m_parameters IsNot Nothing Then
                For Each p As CrystalDecisions.Shared.ParameterField In m_parameters
                    Dim values As New List(Of String)
                    For Each v As CrystalDecisions.Shared.ParameterDiscreteValue In p.CurrentValues
                        values.Add(If(v.Value Is Nothing, "", v.Value.ToString()))
                    Next
                    lines.Add(p.ParameterFieldName & " = " & String.Join(", ", values))
                Next
            End If
            Text = String.Join(Environment.NewLine, lines)
        End Sub
    End Class

End Namespace
