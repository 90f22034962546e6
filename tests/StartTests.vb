Imports nornelio

Public Class StartTests
    <Fact>
    Public Sub Start_writes_names_and_demo_and_loading_the_demo_fills_the_grid()
        Dim f As Form1 = Start()
        Run(Sub()
                Assert.True(File.Exists(napp_path.Replace("\", "/") & "arborcad_names.txt"))
                Assert.True(File.Exists(DemoFile()))
                Assert.True(CBool(Invoke(f, "loagup", CByte(0), DemoFile())))
                Assert.Equal(20, CInt(total_trees))
                Assert.Equal(20, Rows().Length)
                Assert.Equal("1", get_main_poz(Rows()(0), 0))
                Assert.NotNull(f.pb.Image)
            End Sub)
        Close(f)
    End Sub
End Class
