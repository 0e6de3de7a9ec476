Imports System.IO
Imports Xunit

Public Class Module1Tests

    <Fact>
    Public Sub IsShipSendFindsOnlyShippedQualifiers()
        ' The checks run only after the list is filled, because the expected True for "147"
        ' depends on it.
        Module1.PopulateArrQualifiers()
        Assert.True(Module1.IsShipSend("147"))
        Assert.False(Module1.IsShipSend("15"))
        ' An empty code is expected to be rejected, not matched.
        Assert.False(Module1.IsShipSend(""))
    End Sub

    <Fact>
    Public Sub IsMatchedSkuFindsOnlyListedSkus()
        Module1.PopulateArrSkus()
        Assert.True(Module1.IsMatchedSku("NDC0004-0303"))
        Assert.False(Module1.IsMatchedSku("NOSUCH"))
        Assert.False(Module1.IsMatchedSku(""))
    End Sub

    <Fact>
    Public Sub MainAnswersEachOrderLine()
        Dim swOutput As New StringWriter()
        ' The last of the three input lines carries a qualifier but no SKU.
        Console.SetIn(New StringReader("16,NDC0002-0101" & vbLf & "15,X1" & vbLf & "17" & vbLf))
        Console.SetOut(swOutput)
        Module1.Main()
        ' Each output line echoes its input and adds two flags, so "17" becomes "17,True,False".
        ' CRLF is folded to LF so the expected text holds on either line ending.
        Assert.Equal("16,NDC0002-0101,True,True" & vbLf & "15,X1,False,False" & vbLf & "17,True,False" & vbLf,
                     swOutput.ToString().Replace(vbCrLf, vbLf))
    End Sub
End Class
