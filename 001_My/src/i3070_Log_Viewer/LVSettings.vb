' Holds the viewer's settings as two objects that are saved together to one XML file. MainSettings
' also carries attributes that shape how its properties appear in a property grid. The update
' frequency uses a converter that offers a fixed dropdown list, and the text editor is chosen
' through a file-name dialog.
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Windows.Forms.Design

Namespace i3070_Log_Viewer
Public Class LVSettings
    Public LogViewer As OA.Cs.LogViewerSettings
    Public MainSettings As MainSettings

    Public Function SaveToXML(ByVal FileName As String) As OA.Cs.Enums.Fn_Status
        ' The writer's zero return counts as success, and any other value returns Failure.
        If PELDETEC.Wcl.XML.WriteXML(FileName, Me) = 0 Then Return OA.Cs.Enums.Fn_Status.Success
        Return OA.Cs.Enums.Fn_Status.Failure
    End Function

End Class

Public Class MainSettings
    <CategoryAttribute("Updates"),
    DescriptionAttribute("Select check update frequency"),
    TypeConverterAttribute(GetType(FrequencyConverters.CheckFrequencyConverter))>
    Public Overloads Property CheckUpdateFrequency As String

    ''' <summary>
    ''' FileNameEditor lets the grid fill this property with a file path picked in an open-file
    ''' dialog.
    ''' </summary>
    <CategoryAttribute("Text Editor"),
     DescriptionAttribute("Text editor"),
EditorAttribute(GetType(FileNameEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Overloads Property TextEditor As String

End Class
End Namespace

Namespace FrequencyConverters
Friend Class CheckFrequencyConverter
    Inherits StringConverter

    Private selectableOptions As New ArrayList From {"Daily", "Weekly", "Monthly", "Never"}
    Public Overrides Function GetStandardValues(ByVal e As ITypeDescriptorContext) As StandardValuesCollection
        Return New StandardValuesCollection(selectableOptions)
    End Function
    ''' <summary>
    ''' True makes the list exclusive, so the grid accepts only these four values, not typed text.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal e As ITypeDescriptorContext) As Boolean
        Return True
    End Function
    Public Overrides Function GetStandardValuesSupported(ByVal e As ITypeDescriptorContext) As Boolean
        Return True
    End Function

End Class
End Namespace
