Namespace Cylaza.Sysatro.CAS.Core

    Public Class MedicineBLL

        ''' <summary>
        ''' Purpose     : The medicine categories ordered by description; an empty code gives all of them
        ''' </summary>
        Public Function GetMedCategory(ByVal categoryCode As String) As DataTable
            Return Database.Fill("SELECT medcatcode, medcatdesc FROM medcategory WHERE @code = '' OR medcatcode = @code ORDER BY medcatdesc",
                                 New NpgsqlParameter("code", categoryCode))
        End Function

    End Class

End Namespace
