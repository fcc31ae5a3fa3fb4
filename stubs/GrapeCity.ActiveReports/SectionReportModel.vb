' Stand-in for the commercial report engine's sections and controls (not served here): they only
' hold what the designer code sets; StyleSheet rules and Style strings are stored, never applied.
Imports System.ComponentModel

Namespace SectionReportModel

    Public MustInherit Class Section
        Public ReadOnly Property Controls As New List(Of ARControl)
        Public Property Height As Single
        Public Property Name As String
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class Detail
        Inherits Section
        Public Property ColumnSpacing As Single
        Public Property KeepTogether As Boolean
    End Class

    Public Class GroupHeader
        Inherits Section
        ''' <summary>
        ''' Stored only: Run never places a group header again after a page break. ActiveReports
        ''' repeats the group header on each page when this is OnPageIncludeNoDetail.
        ''' </summary>
        Public Property RepeatStyle As RepeatStyle
    End Class

    Public Class GroupFooter
        Inherits Section
        Public Property KeepTogether As Boolean
    End Class

    Public Enum RepeatStyle
        None
        OnPageIncludeNoDetail
    End Enum

    Public Enum SizeModes
        Zoom
    End Enum

    Public MustInherit Class ARControl
        Implements ISupportInitialize
        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Label
        Inherits ARControl
        Public Property ClassName As String
        Public Property HyperLink As String
        Public Property Style As String
        Public Property Text As String
    End Class

    Public Class TextBox
        Inherits ARControl
        Public Property DataField As String
        ' A plain .NET format string.
        Public Property OutputFormat As String
        Public Property Style As String
        Public Property Text As String
    End Class

    Public Class Shape
        Inherits ARControl
        Public Property RoundingRadius As Single
    End Class

    Public Class Line
        Inherits ARControl
        Public Property LineWeight As Single
        Public Property X1 As Single
        Public Property X2 As Single
        Public Property Y1 As Single
        Public Property Y2 As Single
    End Class

    Public Class CrossSectionLine
        Inherits ARControl
        Public Property Bottom As Single
        Public Property LineWeight As Single
    End Class

    Public Class Picture
        Inherits ARControl
        Public Property Image As System.Drawing.Image
        Public Property ImageData As System.IO.Stream
        Public Property SizeMode As SizeModes
    End Class

End Namespace

Namespace Global.DDCssLib

    Public Class StyleSheetRule
        Public ReadOnly Property Text As String
        Public ReadOnly Property Name As String
        Public ReadOnly Property Parent As String

        Public Sub New(strText As String, strName As String, Optional strParent As String = Nothing)
            Text = strText
            Name = strName
            Parent = strParent
        End Sub
    End Class

End Namespace
