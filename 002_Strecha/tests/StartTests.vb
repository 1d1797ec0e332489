''' <summary>Job 1: the start.</summary>
Public Class StartTests

    <Fact>
    Public Sub FirstStartCopiesTheDatabasesAndOpensAnEmptyProject()
        Using p As New Program
            Dim project = p.Project()
            Dim data As String = Path.GetDirectoryName(Application.LocalUserAppDataPath)
            Assert.True(File.Exists(Path.Combine(Application.LocalUserAppDataPath, "Projekty.mdb")))
            Assert.True(File.Exists(Path.Combine(Application.LocalUserAppDataPath, "lang/Cesky/Materialy.mdb")))
            Assert.Equal("Nový projekt (neuloženo)", project.Text)
            Assert.Equal("1", ClassShared.ADO.ExecuteScalar("SELECT COUNT(*) FROM Material WHERE Pk_Material = 8"))
            Assert.Equal("0", ClassShared.ADO.ExecuteScalar("SELECT COUNT(*) FROM Projekt"))
        End Using
    End Sub
End Class
