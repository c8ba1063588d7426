' Checks that the ActiveX wrapper for the card reader rejects calls until it sits on a shown form,
' and then forwards Open, DeviceName and error events.
Imports AxOposMSR_CCO

Public Class AxOPOSMSRTests

    <Fact()> Public Sub CallsFailBeforeTheControlExistsAndForwardOnceItDoes()
        Dim reader As New AxOPOSMSR
        Assert.Throws(Of AxHost.InvalidActiveXStateException)(Function() reader.Open("MSR"))

        Using host As New Form
            host.Controls.Add(reader)
            host.Show()
            Assert.Equal(0, reader.Open("MSR"))
            Assert.Equal("MSR", reader.DeviceName)

            ' The reply set in the handler must come back through the by-reference response
            ' argument of SOError.
            AddHandler reader.ErrorEvent, Sub(sender, e) e.pErrorResponse = 12
            Dim response As Integer = 11
            reader.SOError(111, 0, 1, response)
            Assert.Equal(12, response)
            reader.Close()
        End Using
    End Sub

End Class
