Imports Xunit

Public Class HostLinkTests
	' Job 7: appendFCS builds "@" + ID + cmd + FCS + "*" and changes cmd in place.
	<Fact>
	Public Sub AppendFCSBuildsTheHostLinkFrame()
		Using dialog As New serialComm()
			Dim cmd As String = "RD00000001"
			Assert.Equal("@00RD0000000157*", dialog.appendFCS(0, cmd))
			Assert.Equal("@00RD0000000157*", cmd)
		End Using
	End Sub
End Class
