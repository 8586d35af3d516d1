Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' Both methods work on one store counter's rows in storestock, which the caller names.
    ''' </summary>
    Public Class PharmacyStoreBLL

        ''' <summary>
        ''' Purpose     : The items of the listed categories with the store counter's quantity and levels
        ''' </summary>
        ''' <param name="categoryList">Quoted codes as the page builds them: 'A','B''C'</param>
        Public Function GetItemwiseReorderUpdation(ByVal storeCounter As String, ByVal categoryList As String) As DataTable
            ' The category list goes in as a parameter. It is matched by wrapping the list and
            ' each quoted code in commas. For example, the list 'ZTA','ZT''Q' becomes
            ' ,'ZTA','ZT''Q', and quote_literal turns code ZT'Q into 'ZT''Q', so ,'ZT''Q', is
            ' found. An empty list matches no category. The LEFT JOIN keeps items that have no
            ' stock row at this counter, and COALESCE gives them zeros.
            Return Database.Fill("SELECT c.medcatdesc AS mcc_desc, i.itc_desc, i.it_code, i.itn_pack, i.itn_strip, " &
                                 "COALESCE(s.qty, 0) AS qty, COALESCE(s.minstock, 0) AS minstock, COALESCE(s.maxstock, 0) AS maxstock, " &
                                 "COALESCE(s.minrol, 0) AS minrol, COALESCE(s.medrol, 0) AS medrol, COALESCE(s.maxrol, 0) AS maxrol " &
                                 "FROM item i JOIN medcategory c ON c.medcatcode = i.medcatcode " &
                                 "LEFT JOIN storestock s ON s.it_code = i.it_code AND s.storecounter = @counter " &
                                 "WHERE strpos(',' || @categories || ',', ',' || quote_literal(c.medcatcode) || ',') > 0 " &
                                 "ORDER BY c.medcatdesc, i.itc_desc",
                                 New NpgsqlParameter("counter", storeCounter), New NpgsqlParameter("categories", categoryList))
        End Function

        ''' <summary>
        ''' Purpose     : Writes every entry's levels for the store counter in one transaction
        ''' </summary>
        Public Function SaveReOrderUpdation(ByVal entries As List(Of ReOrderUpdationStoreDTO), ByVal storeCounter As String) As Boolean
            ' One connection and one transaction serve every entry, so either all rows are written
            ' or none are.
            Using connection As NpgsqlConnection = Database.Open(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                Try
                    ' An empty list writes nothing, and the method still commits and returns True.
                    For Each entry As ReOrderUpdationStoreDTO In entries
                        ' This inserts the counter's row for the item. If the pair already exists,
                        ' it overwrites only the five levels and leaves qty as it was. ON CONFLICT
                        ' needs a unique index or constraint on (storecounter, it_code).
                        Using command As New NpgsqlCommand("INSERT INTO storestock (storecounter, it_code, minstock, maxstock, minrol, medrol, maxrol) " &
                                                           "VALUES (@counter, @item, @minstock, @maxstock, @minrol, @medrol, @maxrol) " &
                                                           "ON CONFLICT (storecounter, it_code) DO UPDATE SET minstock = EXCLUDED.minstock, maxstock = EXCLUDED.maxstock, " &
                                                           "minrol = EXCLUDED.minrol, medrol = EXCLUDED.medrol, maxrol = EXCLUDED.maxrol", connection, transaction)
                            command.Parameters.AddWithValue("counter", storeCounter)
                            command.Parameters.AddWithValue("item", entry.ItemCode)
                            command.Parameters.AddWithValue("minstock", entry.MinQty)
                            command.Parameters.AddWithValue("maxstock", entry.MaxQty)
                            command.Parameters.AddWithValue("minrol", entry.MinReQty)
                            command.Parameters.AddWithValue("medrol", entry.MedReQty)
                            command.Parameters.AddWithValue("maxrol", entry.MaxReQty)
                            command.ExecuteNonQuery()
                        End Using
                    Next
                    ' The commit happens only after every entry has run without an exception.
                    transaction.Commit()
                    Return True
                Catch ex As Exception
                    ' Any exception from any entry undoes the entries written before it in this
                    ' transaction. The method then logs the exception and returns False instead of
                    ' throwing.
                    transaction.Rollback()
                    Call New GenFunction().AddToLogFile("Method : SaveReOrderUpdation , Exception: " + ex.Message, ex, "", "")
                    Return False
                End Try
            End Using
        End Function

    End Class

End Namespace
