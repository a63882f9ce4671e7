''' <summary>
''' Lets controls be placed inside an ExpandableGroupbox in a designer.
''' </summary>
Public Class ExpandableGroupboxDesigner
    Inherits System.Windows.Forms.Design.ParentControlDesigner
End Class
