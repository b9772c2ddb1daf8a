''' <summary>
''' What the exam-organisation screens read from mdlCommon beyond the common helpers.
''' </summary>
Partial Module mdlCommon

    ''' <summary>Asks which file to open through the screen's dialog; tests set it to answer without a dialog.</summary>
    Public AskOpenFileName As Func(Of OpenFileDialog, String) =
        Function(dlg As OpenFileDialog)
            If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
            Return ""
        End Function

End Module
