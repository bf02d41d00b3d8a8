' The typed data set of saved projects: IGDATA_Main holds one row per project and IGDATA one row
' per line of a project (its ID is the project ID followed by the line number). Both are keyed by
' Pid. Every column is text, since the code reads the values back through Val().
Partial Public Class Grid_Current_DataDataSet
    Inherits DataSet

    Public ReadOnly Property IGDATA_Main As New IGDATA_MainDataTable
    Public ReadOnly Property IGDATA As New IGDATADataTable

    ''' <summary>
    ''' Both tables are added in this order, so Tables(0) is IGDATA_Main and Tables(1) is IGDATA.
    ''' Each data set instance owns its own pair of tables, created with the instance through the
    ''' read-only properties above.
    ''' </summary>
    Public Sub New()
        DataSetName = "Grid_Current_DataDataSet"
        ' Tables.Add throws if a table with the same name is already in the collection, so these
        ' two Add calls must not be repeated on the same instance.
        Tables.Add(IGDATA_Main)
        Tables.Add(IGDATA)
    End Sub

    ''' <summary>
    ''' Builds its schema in the constructor. Every row it creates is an IGDATA_MainRow, because
    ''' DataTable creates rows only through the NewRowFromBuilder override below.
    ''' </summary>
    Public Class IGDATA_MainDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("IGDATA_Main")
            ' Columns.Add with only a name creates a String column that allows DBNull. The order
            ' of this array sets each column's ordinal, so Pid is 0 and Npelines is 5.
            For Each column As String In {"Pid", "Pdesc", "Method", "Method_Txt", "Lines", "Npelines"}
                Columns.Add(column)
            Next
            ' The key makes Pid unique and non-null. Adding a second row with the same Pid raises
            ' a ConstraintException. Rows.Find also depends on this key being set.
            PrimaryKey = {Columns("Pid")}
        End Sub

        ''' <summary>
        ''' Rows.Find returns Nothing when no row has that Pid, and CType passes Nothing through.
        ''' Callers must therefore test for Nothing; for example, FindByPid("A") on an empty table
        ''' gives Nothing, not an exception.
        ''' </summary>
        Public Function FindByPid(ByVal Pid As String) As IGDATA_MainRow
            Return CType(Rows.Find(Pid), IGDATA_MainRow)
        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so this cast always succeeds. The row is detached
        ''' and takes no part in the key check until it is added with Rows.Add.
        ''' </summary>
        Public Function NewIGDATA_MainRow() As IGDATA_MainRow
            Return CType(NewRow(), IGDATA_MainRow)
        End Function

        ''' <summary>
        ''' DataTable calls this for every row it makes, including rows loaded by the adapter's
        ''' Fill, so casts to IGDATA_MainRow elsewhere hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New IGDATA_MainRow(builder)
        End Function

        ''' <summary>
        ''' Must name the same class that NewRowFromBuilder creates, so the row type DataTable
        ''' reports matches the rows it actually holds.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(IGDATA_MainRow)
        End Function
    End Class

    ''' <summary>
    ''' Each property reads and writes its column by name, so a name here must match the column name
    ''' added in the table constructor exactly.
    ''' </summary>
    Public Class IGDATA_MainRow
        Inherits DataRow

        ''' <summary>
        ''' Friend keeps construction inside this assembly; rows reach callers only through the
        ''' table, which supplies the builder.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Reading calls ToString, so a DBNull column reads as "" instead of throwing. Setting Pid
        ''' on a row already in the table to a value another row holds breaks the primary key and
        ''' throws.
        ''' </summary>
        Public Property Pid() As String
            Get
                Return Me("Pid").ToString()
            End Get
            Set(ByVal value As String)
                Me("Pid") = value
            End Set
        End Property

        Public Property Pdesc() As String
            Get
                Return Me("Pdesc").ToString()
            End Get
            Set(ByVal value As String)
                Me("Pdesc") = value
            End Set
        End Property

        ''' <summary>
        ''' Method and Method_Txt are separate text columns with nothing here keeping them in step;
        ''' each must be set on its own.
        ''' </summary>
        Public Property Method() As String
            Get
                Return Me("Method").ToString()
            End Get
            Set(ByVal value As String)
                Me("Method") = value
            End Set
        End Property

        Public Property Method_Txt() As String
            Get
                Return Me("Method_Txt").ToString()
            End Get
            Set(ByVal value As String)
                Me("Method_Txt") = value
            End Set
        End Property

        ''' <summary>
        ''' Lines is stored as text exactly as set; nothing in this class checks that it is a
        ''' number.
        ''' </summary>
        Public Property Lines() As String
            Get
                Return Me("Lines").ToString()
            End Get
            Set(ByVal value As String)
                Me("Lines") = value
            End Set
        End Property

        ''' <summary>
        ''' Npelines is the last column of IGDATA_Main, ordinal 5, matching its place in the
        ''' constructor's array.
        ''' </summary>
        Public Property Npelines() As String
            Get
                Return Me("Npelines").ToString()
            End Get
            Set(ByVal value As String)
                Me("Npelines") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same pattern as IGDATA_MainDataTable, but with 50 text columns. Its text column is spelled
    ''' Method_Text, while IGDATA_Main uses Method_Txt. Code copying that value between the two
    ''' tables must use each table's own spelling.
    ''' </summary>
    Public Class IGDATADataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("IGDATA")
            ' Array order fixes the column ordinals: Pid is 0 and Zgmi is 49. Any code that reads
            ' these columns by index instead of by name depends on this order.
            For Each column As String In {"Pid", "Pid_print", "Dod", "Pdesc", "Method", "Method_Text", "Rgt", "GCR", "GCI", "GCM", "GCPA", "Rs1", "Rs2", "Rs3", "Lines", "Nlines", "TMagReal", "TMagImg", "MagReal", "MagImg", "FY", "SR", "Ms1no", "Ms2no", "Linedesc", "Zer", "Zei", "Zmr", "Zmi", "Irr", "Iri", "Ier", "Iei", "nopc", "noew", "Rc", "GMR", "Ls", "Rt", "CRc", "CGMR", "GMD", "PhaseXZ", "EarthXZ", "Zgr", "Zgi", "Zsr", "Zsi", "Zgmr", "Zgmi"}
                Columns.Add(column)
            Next
            ' Pid here is one key per line, not per project. For example, project "A" with two
            ' lines gives rows "A-1" and "A-2", the values the report selection formula matches
            ' on. Two lines with the same number in one project would collide on this key.
            PrimaryKey = {Columns("Pid")}
        End Sub

        ''' <summary>
        ''' Returns Nothing when no row matches. For example, FindByPid("A-3") on a project saved
        ''' with two lines finds nothing.
        ''' </summary>
        Public Function FindByPid(ByVal Pid As String) As IGDATARow
            Return CType(Rows.Find(Pid), IGDATARow)
        End Function

        ''' <summary>
        ''' The new row is detached. Its Pid must be set before Rows.Add, because the key does not
        ''' allow null.
        ''' </summary>
        Public Function NewIGDATARow() As IGDATARow
            Return CType(NewRow(), IGDATARow)
        End Function

        ''' <summary>
        ''' Every row this table makes, including those filled from the database, goes through here
        ''' and is an IGDATARow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New IGDATARow(builder)
        End Function

        ''' <summary>
        ''' Must agree with NewRowFromBuilder, as in the IGDATA_Main table.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(IGDATARow)
        End Function
    End Class

    ''' <summary>
    ''' Each property maps one-to-one onto the column of the same name, and every getter turns
    ''' DBNull into "".
    ''' </summary>
    Public Class IGDATARow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Holds the per-line key, such as "A-2". Changing it on an attached row is checked against
        ''' the primary key at once.
        ''' </summary>
        Public Property Pid() As String
            Get
                Return Me("Pid").ToString()
            End Get
            Set(ByVal value As String)
                Me("Pid") = value
            End Set
        End Property

        Public Property Pid_print() As String
            Get
                Return Me("Pid_print").ToString()
            End Get
            Set(ByVal value As String)
                Me("Pid_print") = value
            End Set
        End Property

        ''' <summary>
        ''' Like every property here, Dod is plain text; the class applies no format or range to
        ''' what is stored.
        ''' </summary>
        Public Property Dod() As String
            Get
                Return Me("Dod").ToString()
            End Get
            Set(ByVal value As String)
                Me("Dod") = value
            End Set
        End Property

        Public Property Pdesc() As String
            Get
                Return Me("Pdesc").ToString()
            End Get
            Set(ByVal value As String)
                Me("Pdesc") = value
            End Set
        End Property

        Public Property Method() As String
            Get
                Return Me("Method").ToString()
            End Get
            Set(ByVal value As String)
                Me("Method") = value
            End Set
        End Property

        Public Property Method_Text() As String
            Get
                Return Me("Method_Text").ToString()
            End Get
            Set(ByVal value As String)
                Me("Method_Text") = value
            End Set
        End Property

        ''' <summary>
        ''' Rgt is text as set, so a value such as "1.2.5" is stored unchanged. Only the entry
        ''' checks on the form reject more than one decimal point before a value is used.
        ''' </summary>
        Public Property Rgt() As String
            Get
                Return Me("Rgt").ToString()
            End Get
            Set(ByVal value As String)
                Me("Rgt") = value
            End Set
        End Property

        Public Property GCR() As String
            Get
                Return Me("GCR").ToString()
            End Get
            Set(ByVal value As String)
                Me("GCR") = value
            End Set
        End Property

        Public Property GCI() As String
            Get
                Return Me("GCI").ToString()
            End Get
            Set(ByVal value As String)
                Me("GCI") = value
            End Set
        End Property

        Public Property GCM() As String
            Get
                Return Me("GCM").ToString()
            End Get
            Set(ByVal value As String)
                Me("GCM") = value
            End Set
        End Property

        Public Property GCPA() As String
            Get
                Return Me("GCPA").ToString()
            End Get
            Set(ByVal value As String)
                Me("GCPA") = value
            End Set
        End Property

        Public Property Rs1() As String
            Get
                Return Me("Rs1").ToString()
            End Get
            Set(ByVal value As String)
                Me("Rs1") = value
            End Set
        End Property

        Public Property Rs2() As String
            Get
                Return Me("Rs2").ToString()
            End Get
            Set(ByVal value As String)
                Me("Rs2") = value
            End Set
        End Property

        Public Property Rs3() As String
            Get
                Return Me("Rs3").ToString()
            End Get
            Set(ByVal value As String)
                Me("Rs3") = value
            End Set
        End Property

        ''' <summary>
        ''' Lines and Nlines are two separate columns of this table, and this class keeps no
        ''' relation between them.
        ''' </summary>
        Public Property Lines() As String
            Get
                Return Me("Lines").ToString()
            End Get
            Set(ByVal value As String)
                Me("Lines") = value
            End Set
        End Property

        Public Property Nlines() As String
            Get
                Return Me("Nlines").ToString()
            End Get
            Set(ByVal value As String)
                Me("Nlines") = value
            End Set
        End Property

        Public Property TMagReal() As String
            Get
                Return Me("TMagReal").ToString()
            End Get
            Set(ByVal value As String)
                Me("TMagReal") = value
            End Set
        End Property

        Public Property TMagImg() As String
            Get
                Return Me("TMagImg").ToString()
            End Get
            Set(ByVal value As String)
                Me("TMagImg") = value
            End Set
        End Property

        Public Property MagReal() As String
            Get
                Return Me("MagReal").ToString()
            End Get
            Set(ByVal value As String)
                Me("MagReal") = value
            End Set
        End Property

        Public Property MagImg() As String
            Get
                Return Me("MagImg").ToString()
            End Get
            Set(ByVal value As String)
                Me("MagImg") = value
            End Set
        End Property

        Public Property FY() As String
            Get
                Return Me("FY").ToString()
            End Get
            Set(ByVal value As String)
                Me("FY") = value
            End Set
        End Property

        Public Property SR() As String
            Get
                Return Me("SR").ToString()
            End Get
            Set(ByVal value As String)
                Me("SR") = value
            End Set
        End Property

        Public Property Ms1no() As String
            Get
                Return Me("Ms1no").ToString()
            End Get
            Set(ByVal value As String)
                Me("Ms1no") = value
            End Set
        End Property

        Public Property Ms2no() As String
            Get
                Return Me("Ms2no").ToString()
            End Get
            Set(ByVal value As String)
                Me("Ms2no") = value
            End Set
        End Property

        Public Property Linedesc() As String
            Get
                Return Me("Linedesc").ToString()
            End Get
            Set(ByVal value As String)
                Me("Linedesc") = value
            End Set
        End Property

        ''' <summary>
        ''' Zer through Zgmi are stored in pairs whose names end in r and i. Each part is its own
        ''' text column, so a pair is only complete when both properties are set.
        ''' </summary>
        Public Property Zer() As String
            Get
                Return Me("Zer").ToString()
            End Get
            Set(ByVal value As String)
                Me("Zer") = value
            End Set
        End Property

        Public Property Zei() As String
            Get
                Return Me("Zei").ToString()
            End Get
            Set(ByVal value As String)
                Me("Zei") = value
            End Set
        End Property

        Public Property Zmr() As String
            Get
                Return Me("Zmr").ToString()
            End Get
            Set(ByVal value As String)
                Me("Zmr") = value
            End Set
        End Property

        Public Property Zmi() As String
            Get
                Return Me("Zmi").ToString()
            End Get
            Set(ByVal value As String)
                Me("Zmi") = value
            End Set
        End Property

        Public Property Irr() As String
            Get
                Return Me("Irr").ToString()
            End Get
            Set(ByVal value As String)
                Me("Irr") = value
            End Set
        End Property

        Public Property Iri() As String
            Get
                Return Me("Iri").ToString()
            End Get
            Set(ByVal value As String)
                Me("Iri") = value
            End Set
        End Property

        Public Property Ier() As String
            Get
                Return Me("Ier").ToString()
            End Get
            Set(ByVal value As String)
                Me("Ier") = value
            End Set
        End Property

        Public Property Iei() As String
            Get
                Return Me("Iei").ToString()
            End Get
            Set(ByVal value As String)
                Me("Iei") = value
            End Set
        End Property

        ''' <summary>
        ''' nopc and noew keep their lower-case names, and the DataRow indexer finds columns by
        ''' name, so the spelling here must match the constructor's array.
        ''' </summary>
        Public Property nopc() As String
            Get
                Return Me("nopc").ToString()
            End Get
            Set(ByVal value As String)
                Me("nopc") = value
            End Set
        End Property

        Public Property noew() As String
            Get
                Return Me("noew").ToString()
            End Get
            Set(ByVal value As String)
                Me("noew") = value
            End Set
        End Property

        Public Property Rc() As String
            Get
                Return Me("Rc").ToString()
            End Get
            Set(ByVal value As String)
                Me("Rc") = value
            End Set
        End Property

        Public Property GMR() As String
            Get
                Return Me("GMR").ToString()
            End Get
            Set(ByVal value As String)
                Me("GMR") = value
            End Set
        End Property

        Public Property Ls() As String
            Get
                Return Me("Ls").ToString()
            End Get
            Set(ByVal value As String)
                Me("Ls") = value
            End Set
        End Property

        Public Property Rt() As String
            Get
                Return Me("Rt").ToString()
            End Get
            Set(ByVal value As String)
                Me("Rt") = value
            End Set
        End Property

        Public Property CRc() As String
            Get
                Return Me("CRc").ToString()
            End Get
            Set(ByVal value As String)
                Me("CRc") = value
            End Set
        End Property

        Public Property CGMR() As String
            Get
                Return Me("CGMR").ToString()
            End Get
            Set(ByVal value As String)
                Me("CGMR") = value
            End Set
        End Property

        Public Property GMD() As String
            Get
                Return Me("GMD").ToString()
            End Get
            Set(ByVal value As String)
                Me("GMD") = value
            End Set
        End Property

        Public Property PhaseXZ() As String
            Get
                Return Me("PhaseXZ").ToString()
            End Get
            Set(ByVal value As String)
                Me("PhaseXZ") = value
            End Set
        End Property

        Public Property EarthXZ() As String
            Get
                Return Me("EarthXZ").ToString()
            End Get
            Set(ByVal value As String)
                Me("EarthXZ") = value
            End Set
        End Property

        Public Property Zgr() As String
            Get
                Return Me("Zgr").ToString()
            End Get
            Set(ByVal value As String)
                Me("Zgr") = value
            End Set
        End Property

        Public Property Zgi() As String
            Get
                Return Me("Zgi").ToString()
            End Get
            Set(ByVal value As String)
                Me("Zgi") = value
            End Set
        End Property

        Public Property Zsr() As String
            Get
                Return Me("Zsr").ToString()
            End Get
            Set(ByVal value As String)
                Me("Zsr") = value
            End Set
        End Property

        Public Property Zsi() As String
            Get
                Return Me("Zsi").ToString()
            End Get
            Set(ByVal value As String)
                Me("Zsi") = value
            End Set
        End Property

        Public Property Zgmr() As String
            Get
                Return Me("Zgmr").ToString()
            End Get
            Set(ByVal value As String)
                Me("Zgmr") = value
            End Set
        End Property

        ''' <summary>
        ''' Zgmi is the last column added by the constructor, ordinal 49. A new column needs a name
        ''' in that array and a matching property here, or the property's name lookup throws.
        ''' </summary>
        Public Property Zgmi() As String
            Get
                Return Me("Zgmi").ToString()
            End Get
            Set(ByVal value As String)
                Me("Zgmi") = value
            End Set
        End Property
    End Class
End Class
