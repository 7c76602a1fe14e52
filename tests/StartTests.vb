''' <summary>
''' Checks that a freshly built main window shows sixteen channel rows, the 400-470MHz band and port
''' COM3, and raises no messages.
''' </summary>
Public Class StartTests
    <Fact>
    Sub Startup_ShowsDefaultChannelsAndBand()
        Run(Sub()
                ' Disposing first makes the default-form property build a new form, so Show runs
                ' startup again instead of reusing the window Run opened.
                Forms.A.Dispose()
                Forms.A.Show()
                With Forms.A
                    Assert.Equal(16, .DGV.Rows.Count)
                    Assert.Equal(430.025, .DGV.Item(2, 0).Value)
                    Assert.Equal("67.0", .DGV.Item(3, 1).Value)
                    Assert.Equal("D754I", .DGV.Item(5, 15).Value)
                    Assert.Equal("[400-470MHz]", .ComboBox1.Text)
                    Assert.Equal("COM3", .COMStatus.Text)
                End With
                ' Run clears Shown just before this work, so any message or port dialog closed
                ' during startup would appear here.
                Assert.Empty(Shown)
            End Sub)
    End Sub
End Class
