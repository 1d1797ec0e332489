Imports DAO

Imports System.IO
Module DAOServices

    Dim DBEngine1 As DAO.DBEngine = New DAO.DBEngineClass
    
    Function dbProjektyRefresh(ByVal dbProjektyPath As String, ByVal newdbProjektyPath As String) As Boolean
        ' TrimEnd drops every trailing character found in the version string, not the string as a
        ' whole. For example, "...\Strecha\1.2.0" with version "1.2.0" becomes "...\Strecha\", so
        ' the backup is written to the folder shared by all versions and overwrites any earlier
        ' backup.
        File.Copy(dbProjektyPath, Application.LocalUserAppDataPath.TrimEnd(Application.ProductVersion.ToCharArray) & "Projekty-zaloha.mdb", True)
        Dim s As DAO.Database = DBEngine1.OpenDatabase(newdbProjektyPath)
        Dim t As DAO.Database = DBEngine1.OpenDatabase(dbProjektyPath, vbNullString, vbNullString, "; pwd=DB_PASSWORD")
        Dim sTdf As TableDef, sFld As Object, tTdf As TableDef, tNewFld As Object
        Dim sTableName As String, sFieldName As Object

        sTableName = ""

        'vymazani velkych tabulek
        Dim drops As New Collection
        drops.Add("Material", "Material")
        drops.Add("Cenik", "Cenik")
        drops.Add("Config", "Config")
        drops.Add("Version", "Version")
        ' Collection keys must be unique, so adding the same name twice raises an error; For Each
        ' walks the values.
        For Each sTableName In drops
            delTableDef(sTableName, t)
        Next

        'vymazani jen pohledu
        Dim dropsV As New Collection
        dropsV.Add("viewProjektFull", "viewProjektFull")
        dropsV.Add("Projekt_Vrstvy Dotaz", "Projekt_Vrstvy Dotaz")
        dropsV.Add("viewProjekt", "viewProjekt")
        For Each sTableName In dropsV
            delQueryDef(sTableName, t)
        Next

        ' Refresh so the deleted tables and queries are no longer listed when the structures are
        ' compared below.
        t.TableDefs.Refresh()

        'pridani/doplneni struktur novych tabulek
        For Each sTdf In s.TableDefs
            Dim bNew As Boolean = False
            Try
                tTdf = t.TableDefs(sTdf.Name)
            Catch ex As Exception
                ' A table missing from the target is made new, with all the source's fields.
                tTdf = t.CreateTableDef(sTdf.Name)
                bNew = True
            End Try

            ' Only fields missing from the target are appended; existing fields keep their type
            ' and size even if the source differs.
            For Each sFld In sTdf.Fields
                Try
                    ' Looking up a field that does not exist raises, and that error is what marks
                    ' the field as missing.
                    sFieldName = tTdf.Fields(sFld.Name).Name
                Catch ex As Exception
                    tNewFld = tTdf.CreateField(sFld.Name, sFld.Type, sFld.size)
                    tTdf.Fields.Append(tNewFld)
                End Try
            Next
            If bNew Then t.TableDefs.Append(tTdf)
        Next

        t.Close()
        s.Close()
        mbox("Databáze projektů " & vbCrLf & dbProjektyPath & vbCrLf & _
            "byla úspěšně aktualizována" & vbCrLf & _
            "a její struktura je kompatibilní s novou verzí programu." & vbCrLf & vbCrLf & _
             "Záloha původní databáze je v souboru " & vbCrLf & _
            Application.LocalUserAppDataPath.TrimEnd(Application.ProductVersion.ToCharArray) & "Projekty-zaloha.mdb")
    End Function

    Function fRefreshLinks(ByVal dbpath As String, ByVal dbProjektyPath As String) As Boolean

            'Declare the variable as DAO Database object.
        Dim tdfLinked As TableDef
        Dim dbs As Database, dbsRemote As Database

        Dim colLinks As Collection, i As Integer
        fRefreshLinks = False
        Try
            colLinks = fGetLinkedTables(dbpath)
            dbs = DBEngine1.OpenDatabase(dbpath)

                Dim strPath As String, strTbl As String

                ' Loop through the list and reset the link to its new path.
                ' choose dbProjektyPath, if set else derive from LinkedTables definitions
                For i = colLinks.Count To 1 Step -1

                strPath = fParsePath(colLinks(i))
                strTbl = fParseTable(colLinks(i))

                If Microsoft.VisualBasic.Left(strPath, 4) = "ODBC" Then
                    ' ODBC links are left as they are.
                    GoTo NextLink 'preskacu ODBC
                End If

                ' set chosen path, if any
                If dbProjektyPath <> vbNullString Then
                    strPath = dbProjektyPath
                    ' else, if it doesnt exist continue with loop, but didnt link, if colLinks() diretory not set and does not exist
                ElseIf Len(Dir(strPath)) = 0 AndAlso strPath = vbNullString Then
                    Err.Raise(-2147220504)
                End If

                dbsRemote = DBEngine1.OpenDatabase(strPath, vbNullString, vbNullString, "; pwd=DB_PASSWORD")

                ' Only tables that exist in the chosen file are relinked; the others keep their
                ' current link.
                If fIsRemoteTable(dbsRemote, strTbl) Then

                    tdfLinked = dbs.TableDefs(strTbl)

                    With tdfLinked
                        ' The new connect string holds the password before the database path.
                        .Connect = "; pwd=DB_PASSWORD;Database=" & strPath
                        .RefreshLink()
                        colLinks.Remove(.Name)
                    End With
                End If

NextLink:
                Next i

                fRefreshLinks = True

                colLinks = Nothing
                tdfLinked = Nothing
                dbsRemote = Nothing
                dbs = Nothing

            Catch ex As Exception
                gShowError(ex, "fRefreshLinks")
            End Try
    End Function


    Function fIsRemoteTable(ByVal dbRemote As Database, ByVal strTbl As String) As Boolean
        Dim tdfRemote As TableDef
        Try
            tdfRemote = dbRemote.TableDefs(strTbl)
            fIsRemoteTable = True
        Catch ex As Exception
            fIsRemoteTable = False
        End Try
        tdfRemote = Nothing

    End Function


    Function fGetLinkedTables(ByVal dbPath As String) As Collection

        Dim colLinks As New Collection
        Dim dbs As Database

        dbs = DBEngine1.OpenDatabase(dbPath, vbNullString, vbNullString, "; pwd=DB_PASSWORD")
        dbs.TableDefs.Refresh()

        Dim tdf As TableDef

        For Each tdf In dbs.TableDefs
            With tdf
                If Len(.Connect) > 0 Then
                    If Microsoft.VisualBasic.Left(.Connect, 4) = "ODBC" Then
                        'do nothing    ignoruji ODBC tabelly
                    Else
                        'save dbPath for linkedtable, but without password!
                        colLinks.Add(.Name & ";" & .Connect, .Name)
                    End If
                End If
            End With
        Next
        fGetLinkedTables = colLinks

        colLinks = Nothing
        tdf = Nothing
        dbs = Nothing
    End Function

    Function fParsePath(ByVal strIn As String) As String
        ' Function strips everything but the DATABASE portion of the linked
        ' table's complete connect string (path\db + password).  It expects
        'strIn = dbPath = ;DATABASE=path\db
        ' and takes out anything before the final path\db.

        If Microsoft.VisualBasic.Left$(strIn, 4) <> "ODBC" Then
            ' The "DATABASE=" match ignores case. For ";DATABASE=C:\a.mdb" InStr gives 2,
            ' plus 8 is 10, Len is 18, so the rightmost 8 characters, "C:\a.mdb", are returned.
            fParsePath = Microsoft.VisualBasic.Right$(strIn, Len(strIn) - (InStr(1, strIn, "DATABASE=", vbTextCompare) + 8))
        Else
            fParsePath = strIn
        End If

    End Function


    Function fParseTable(ByVal strIn As String) As String
        ' Function strips everything but the TABLE portion of the linked table's
        ' full name. It expects
        ' strIn to look something like Table1; then returns Table1
        ' INPUT: string in form of tblName;DATABASE=localpath\tblname 
        ' OUTPUT: Table1
        fParseTable = Microsoft.VisualBasic.Left(strIn, InStr(1, strIn, ";", vbBinaryCompare) - 1)
    End Function

    Sub delTableDef(ByVal name As String, ByVal dbs As DAO.Database)
        Dim t As DAO.TableDef
        Try
            ' A missing table raises here, so Delete is skipped and the error is ignored.
            t = dbs.TableDefs(name)
            dbs.TableDefs.Delete(name)
        Catch ex As Exception
        End Try
    End Sub

    Sub delQueryDef(ByVal name As String, ByVal dbs As DAO.Database)
        Dim q As DAO.QueryDef
        Try
            q = dbs.QueryDefs(name)
            dbs.QueryDefs.Delete(name)
        Catch ex As Exception
        End Try

    End Sub

End Module
