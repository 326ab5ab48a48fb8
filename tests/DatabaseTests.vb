''' <summary>
''' Loads the seeded database file into the form and checks that each reference grid shows its
''' table's rows. It also checks that a missing table is reported without stopping the other grids
''' from loading.
''' </summary>
Public Class DatabaseTests
    <Fact>
    Public Sub LoadDB_fills_every_reference_grid_from_the_file()
        Using s As New Session(Session.Mice)
            Assert.Empty(s.Messages)
            Assert.Equal({"L-1", "L-2"}, s.Column(s.Form.DGLicense, "licenseNumber"))
            Assert.Equal({"Anna", "Ben"}, s.Column(s.Form.DGUsers, "name"))
            Assert.Equal({"1.5"}, s.Column(s.Form.DGCumulativeCriteria, "motoricScore"))
            Assert.Equal({"Surgery"}, s.Column(s.Form.DGProceduresAll, "procedure"))
            Assert.Equal({"Bup"}, s.Column(s.Form.DGAnalgesiasAll, "analgesia"))
            Assert.Equal({"Iso"}, s.Column(s.Form.DGAnasthesiasAll, "anasthesia"))
            Assert.Equal({"WT", "KO"}, s.Column(s.Form.DGGenotypesAll, "genotype"))
            Assert.Equal({"Perfusion"}, s.Column(s.Form.DGTermination, "termination"))
        End Using
    End Sub

    <Fact>
    Public Sub A_missing_table_is_reported_and_the_other_grids_still_load()
        Using s As New Session(Session.Mice & "DROP TABLE genotype;")
            ' Dropping genotype after the seed makes its load fail with SQLite's own error text,
            ' joined by a line feed; that grid gets no columns, while the termination grid still
            ' fills.
            Assert.Equal({"SQL logic error" & vbLf & "no such table: genotype"}, s.Messages)
            Assert.Empty(s.Form.DGGenotypesAll.Columns)
            Assert.Equal({"Perfusion"}, s.Column(s.Form.DGTermination, "termination"))
        End Using
    End Sub
End Class
