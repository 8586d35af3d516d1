''' <summary>
''' The tests' own rows in the pharmacy database: four categories (one code holds a quote, one has no
''' items), three items and stock at the store counters TEST and OTHER.
''' </summary>
Public Module TestData
    Public Const StoreCounter As String = "TEST"

    Public Sub Reset()
        Remove()
        Execute("INSERT INTO medcategory VALUES ('ZTA', 'Test Antibiotics'), ('ZT''Q', 'Test Quoted'), ('ZTE', 'Test Empty'), ('ZTO', 'Test Other');
                 INSERT INTO item VALUES (9001, 'Test Amoxicillin', 'ZTA', 10, 6), (9002, 'Test Quoted Syrup', 'ZT''Q', 1, 1), (9003, 'Test Other Item', 'ZTO', 1, 1);
                 INSERT INTO storestock VALUES ('TEST', 9001, 75, 10, 50, 20, 30, 40), ('OTHER', 9002, 5, 1, 9, 2, 3, 4);")
    End Sub

    Public Sub Remove()
        Execute("DELETE FROM storestock WHERE storecounter = 'TEST' OR it_code BETWEEN 9001 AND 9003;
                 DELETE FROM item WHERE it_code BETWEEN 9001 AND 9003;
                 DELETE FROM medcategory WHERE medcatcode LIKE 'ZT%';")
    End Sub

    ''' <summary>An item's levels at the test store counter, "" where it has no row.</summary>
    Public Function Levels(ByVal itemCode As Integer) As String
        Using connection As NpgsqlConnection = Connect()
            Using command As New NpgsqlCommand("SELECT concat_ws(',', minstock, maxstock, minrol, medrol, maxrol) FROM storestock WHERE storecounter = @counter AND it_code = @item", connection)
                command.Parameters.AddWithValue("counter", StoreCounter)
                command.Parameters.AddWithValue("item", itemCode)
                Return If(command.ExecuteScalar(), "").ToString()
            End Using
        End Using
    End Function

    Private Function Connect() As NpgsqlConnection
        Dim connection As New NpgsqlConnection("Host=127.0.0.1;Database=pharmacy;Username=pharmacy;Password=pharmacy")
        connection.Open()
        Return connection
    End Function

    Private Sub Execute(ByVal sql As String)
        Using connection As NpgsqlConnection = Connect()
            Using command As New NpgsqlCommand(sql, connection)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Module
