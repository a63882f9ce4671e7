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
    Public Function WriteXML(XML_File As String, MyObject As Object) As Integer
        Try
            Using writer As New StreamWriter(XML_File, False)
                Dim serializer As New XmlSerializer(MyObject.GetType)
                serializer.Serialize(writer, MyObject)
            End Using
            Return 0
        Catch
            Return Err.Number
        End Try
    End Function
#End Region

#Region "Read XML file"
    ''' <summary>De-Serializes (reads) XML file</summary>
    ''' <param name="XML_File">Path and file name to de-serialize</param>
    ''' <param name="MyObject">Returned object</param>
    ''' <returns>0=Success, Object is filled, <>0 failed</returns>
    Public Function ReadXML(XML_File As String, ByRef MyObject As Object) As Integer
        Try
            Using reader As New StreamReader(XML_File)
                Dim serializer As New XmlSerializer(MyObject.GetType)
                MyObject = serializer.Deserialize(reader)
            End Using
            Return 0
        Catch
            Return Err.Number
        End Try
    End Function
    ''' <summary>De-Serializes (reads) XML file</summary>
    ''' <param name="XML_File">Path and file name to de-serialize</param>
    ''' <param name="ObjectType">Type of object to return</param>
    ''' <returns>The object read, Nothing on failure</returns>
    Public Function ReadXML(XML_File As String, ObjectType As Type) As Object
        ' A missing file, or one that cannot be read as ObjectType, returns Nothing.
        Try
            Using reader As New StreamReader(XML_File)
                Return New XmlSerializer(ObjectType).Deserialize(reader)
            End Using
        Catch
            Return Nothing
        End Try
    End Function
#End Region
End Module 'XML
