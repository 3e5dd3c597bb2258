Imports System.IO
Imports RainRecords

''' <summary>The main window, frmSplash.</summary>
Public Class SplashTests

  <Fact>
  Public Sub J1_Start_MakesRainMdbFromTemplateAndShowsIt()
    Dim Db As String = Path.Combine(ProgramFolder, "Rain.mdb")
    File.Delete(Db)
    Answer()
    Dim f As frmSplash = RainRecords.My.MyProject.Forms.frmSplash
    f.Show()
    Assert.True(File.Exists(Db))
    Assert.Equal("Database: " & ProgramFolder & "\Rain.mdb", f.lblDatabasename.Text)
    Assert.Equal(RainRecords.My.MyProject.Application.Info.ProductName, f.lblProductName.Text)
    Assert.StartsWith("Version 2.5.", f.lblVersion.Text)
    Assert.Equal(Prompts(1), f.txtCompanyName.Text)
    Assert.Equal(Prompts(6) & " ", f.Label2.Text)
    Assert.Equal("Property name :", f._Headlabels_2.Text)
    Assert.DoesNotContain(Seen, Function(s) s.StartsWith("UNEXPECTED"))
    f.Close()
  End Sub
End Class
