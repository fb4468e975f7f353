Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Reads the per-module settings that make a screen's field mandatory.
    ''' </summary>
    Public Class SettingsBLL

        ' The module's mandatory-field settings: MDC_SCREEN and MDC_FIELD.
        Public Function GetMandatoryFieldsForModule(moduleCode As String) As DataTable
            ' The module code must match exactly, and a module with no rows gives an empty table.
            Return Database.Fill("SELECT mdc_screen AS MDC_SCREEN, mdc_field AS MDC_FIELD FROM mandatory_field WHERE module_code = @moduleCode",
                                 New NpgsqlParameter("moduleCode", moduleCode))
        End Function

    End Class

End Namespace
