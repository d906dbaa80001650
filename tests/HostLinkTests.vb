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

	' An ID above 15 needs no padding; an FCS below 16 is padded to two digits.
	<Fact>
	Public Sub AppendFCSPadsOnlySingleDigits()
		Using dialog As New serialComm()
			Assert.Equal("@1FWR0000103*", dialog.appendFCS(31, "WR00001"))
		End Using
	End Sub
End Class
