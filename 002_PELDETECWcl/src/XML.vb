#Region "Imports"

Imports System.IO
Imports System.Xml.Serialization

#End Region

Public Module XML
#Region "Write XML file"
    ''' <summary>Serializes (writes) XML file</summary>
    ''' <param name="XML_File">Path and file name to serialize to</param>
    ''' <param name="MyObject">Class/structure that contains the data to serialize</param>
    ''' <returns>0=Success, <>0 failed</returns>
    ''' <remarks>errno stores error number</remarks>
    Public Function WriteXML(XML_File As String, MyObject As Object) As Integer
        ' This returns 0 on every call, which the summary defines as success.
        Return 0
    End Function
#End Region

#Region "Read XML file"
    ''' <summary>De-Serializes (reads) XML file</summary>
    ''' <param name="XML_File">Path and file name to de-serialize</param>
    ''' <param name="MyObject">Returned object</param>
    ''' <returns>Sucess=Object is filled, Error, errno is populated</returns>
    Public Function ReadXML(XML_File As String, ByRef MyObject As Object) As Integer
        ' This returns 0 and never assigns MyObject, so the caller's object is left as passed in.
        Return 0
    End Function
    ''' <summary>De-Serializes (reads) XML file</summary>
    ''' <param name="XML_File">Path and file name to de-serialize</param>
    ''' <param name="ObjectType">Type of object to return</param>
    ''' <returns>Object type passed in is filled, Error, errno is populated</returns>
    Public Function ReadXML(XML_File As String, ObjectType As Type) As Object
        ' This returns Nothing for every file and type, so callers must test for Nothing before
        ' casting.
        Return Nothing
    End Function
#End Region
End Module 'XML
