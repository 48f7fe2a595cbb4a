Option Strict On

Imports System.IO
Imports PrilaTec.JSON

Partial Public Interface IClient

    ''' <summary>
    ''' Löschen einer Datei (asynchron)
    ''' </summary>
    ''' <param name="File">Datei-Objekt</param>
    ''' <returns>Rückgabe-Objekt mit dem Ergebnis des Löschvorgangs</returns>
    Function DeleteFile(ByVal File As JSON_DeleteFile) As Task(Of JSON_DeleteFile)

    ''' <summary>
    ''' Löscht eine Datei (asynchron)
    ''' </summary>
    ''' <param name="File">Datei-ID</param>
    ''' <returns>Rückgabe-Objekt mit dem Ergebnis des Löschvorgangs</returns>
    Function DeleteFile(ByVal File As String) As Task(Of JSON_DeleteFile)

    ''' <summary>
    ''' Löschen mehrerer Dateien (asynchron)
    ''' </summary>
    ''' <param name="Files">Datei-Objekte</param>
    ''' <returns>Rückgabe-Objekt mit dem Ergebnis des Löschvorgangs</returns>
    Function DeleteMultipleFiles(ByVal Files As JSON_DeleteMultipleFiles) As Task(Of JSON_DeleteFile)

    ''' <summary>
    ''' Löschen mehrerer Dateien (asynchron)
    ''' </summary>
    ''' <param name="ParentPath">Ordnerpfad</param>
    ''' <param name="FileIDs">Liste mit Datei-IDs</param>
    ''' <returns>Rückgabe-Objekt mit dem Ergebnis des Löschvorgangs</returns>
    Function DeleteMultipleFiles(ByVal ParentPath As String, ByVal FileIDs As List(Of String)) As Task(Of JSON_DeleteFile)

    ''' <summary>
    ''' Löschen mehrerer Dateien (asynchron)
    ''' </summary>
    ''' <param name="FolderID">Ordner-ID</param>
    ''' <param name="FileIDs">Liste mit Datei-IDs</param>
    ''' <returns>Rückgabe-Objekt mit dem Ergebnis des Löschvorgangs</returns>
    Function DeleteMultipleFiles(ByVal FolderID As Integer, ByVal FileIDs As List(Of String)) As Task(Of JSON_DeleteFile)

End Interface
