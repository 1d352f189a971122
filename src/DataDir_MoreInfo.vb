''' <summary>
''' Fills paired text boxes on load, showing where the software configuration and the DataLog,
''' ExtData, Hardhit, Job and Signature folders sit beside the executable and where they sit under
''' the machine-wide application data folder.
''' </summary>
Public Class DataDir_MoreInfo


    Private Sub DataDir_MoreInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim BeforeDir As String = My.Application.Info.DirectoryPath
        ' The second root is CommonApplicationData plus the company and product names from
        ' assembly info, joined with backslashes.
        Dim AfterDir As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName
        rtbSWConfigBefore.Text = BeforeDir
        rtbSWConfigAfter.Text = AfterDir

        ' Each subfolder appends one fixed name to both roots, so paired boxes differ only in
        ' root.
        rtbDataLogBefore.Text = BeforeDir & "\DataLog"
        rtbDataLogAfter.Text = AfterDir & "\DataLog"

        rtbExtDataBefore.Text = BeforeDir & "\ExtData"
        rtbExtDataAfter.Text = AfterDir & "\ExtData"

        rtbHardhitBefore.Text = BeforeDir & "\Hardhit"
        rtbHardhitAfter.Text = AfterDir & "\Hardhit"

        rtbJobBefore.Text = BeforeDir & "\Job"
        rtbJobAfter.Text = AfterDir & "\Job"

        rtbSignatureBefore.Text = BeforeDir & "\Signature"
        rtbSignatureAfter.Text = AfterDir & "\Signature"
    End Sub
End Class
