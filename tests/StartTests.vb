''' <summary>
''' The start: the master reads and validateIni on the shipped files, and the settings file.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub ShippedMastersAndIniPassValidateIni()
        ' Start restores the shipped hj_hf.ini and reruns the startup reads, so values saved by
        ' another test do not carry over.
        TestProgram.Start()
        Assert.Equal("令和", dtCalender.Rows.Find(clsMyIni.Nengo)("era_name"))
        Assert.True(checkYear(clsMyIni.Nengo, clsMyIni.Nendo))
        Assert.NotNull(dtAssoc.Rows.Find(clsMyIni.AssocNo))
        Assert.True(clsMyIni.Check())
        For Each table As String In {"prefecture_cd", "riyou_cmb", "insured_kbn", "err_kbn", "sex", "kinship_kbn"}
            Assert.NotEqual(0, dsCode.Tables(table).Rows.Count)
        Next
    End Sub

    <Fact>
    Public Sub SettingSavedThroughTheStubIsReadBack()
        TestProgram.Start()
        clsMyIni.LodgeName = "東支部"
        clsMyIni.UseDivision = "3"
        clsMyIni.Save()
        ' A new instance must take its values from the saved file; AssocNo was not set here, so
        ' 10001 shows that the save kept the shipped entries.
        Dim reread As New clsKumiaiIni
        Assert.Equal("東支部", reread.LodgeName)
        Assert.Equal("3", reread.UseDivision)
        Assert.Equal("10001", reread.AssocNo)
    End Sub

    <Fact>
    Public Sub ValidateIniClearsInvalidValues()
        TestProgram.Start()
        clsMyIni.Nengo = "9"
        clsMyIni.Nendo = "101"
        clsMyIni.AssocNo = "1234"
        clsMyIni.AssocName = "ABC"
        clsMyIni.MakeDate = "2026/1/5"
        ' Every field set above is invalid; validateIni is expected to blank some, reset Nengo to
        ' 5 and MakeDate to STRHIFUN, after which Check fails.
        validateIni(clsMyIni)
        Assert.Equal("5", clsMyIni.Nengo)
        Assert.Equal("", clsMyIni.Nendo)
        Assert.Equal("", clsMyIni.AssocNo)
        Assert.Equal("", clsMyIni.AssocName)
        Assert.Equal(STRHIFUN, clsMyIni.MakeDate)
        Assert.False(clsMyIni.Check())
    End Sub

End Class
