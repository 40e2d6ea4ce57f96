Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _BIL_008Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase



        ''' <summary>
        ''' The overloads that take bolNegative pass the flag straight to GetFieldlong. The
        ''' parameterless getters always pass False, so X() and X(False) read the same column with
        ''' the same arguments and return the same value.
        ''' </summary>
        Public ReadOnly Property EccRivAntIRAP_P(ByVal bolNegative As Boolean) As Long
            Get
                ' Reading through the DataRow indexer uses the row's current version, so on a row
                ' that has been deleted but not yet accepted this throws
                ' DeletedRowInaccessibleException before GetFieldlong runs.
                Return GetFieldlong(Me(Me.dtBIL_008.EccRivAntIRAP_PColumn), Me.dtBIL_008.EccRivAntIRAP_PColumn.ColumnName, bolNegative)
            End Get

        End Property


        ''' <summary>
        ''' The getter, the setter and the EccRivAntIRAP_C(bolNegative) overload all use the same
        ''' column. A value set here is therefore what both getters read back.
        ''' </summary>
        Public Property EccRivAntIRAP_C() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.EccRivAntIRAP_CColumn), Me.dtBIL_008.EccRivAntIRAP_CColumn.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                ' SetField receives the cell's current value along with the new value and the
                ' column name. Any assignment to the row happens inside SetField, because nothing
                ' in this setter writes the column itself.
                Me.SetField(Me(Me.dtBIL_008.EccRivAntIRAP_CColumn), value, Me.dtBIL_008.EccRivAntIRAP_CColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property EccRivAntIRAP_C(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.EccRivAntIRAP_CColumn), Me.dtBIL_008.EccRivAntIRAP_CColumn.ColumnName, bolNegative)
            End Get

        End Property


        Public Property AntIRAPPrec_P() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AntIRAPPrec_PColumn), Me.dtBIL_008.AntIRAPPrec_PColumn.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.AntIRAPPrec_PColumn), value, Me.dtBIL_008.AntIRAPPrec_PColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property AntIRAPPrec_P(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AntIRAPPrec_PColumn), Me.dtBIL_008.AntIRAPPrec_PColumn.ColumnName, bolNegative)
            End Get

        End Property


        Public Property AntIRAPPrec_C() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AntIRAPPrec_CColumn), Me.dtBIL_008.AntIRAPPrec_CColumn.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.AntIRAPPrec_CColumn), value, Me.dtBIL_008.AntIRAPPrec_CColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property AntIRAPPrec_C(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AntIRAPPrec_CColumn), Me.dtBIL_008.AntIRAPPrec_CColumn.ColumnName, bolNegative)
            End Get

        End Property


        ''' <summary>
        ''' E203Diff and E203Ant are independent columns. Neither getter computes one from the
        ''' other.
        ''' </summary>
        Public Property E203Diff() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.E203DiffColumn), Me.dtBIL_008.E203DiffColumn.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.E203DiffColumn), value, Me.dtBIL_008.E203DiffColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property E203Diff(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.E203DiffColumn), Me.dtBIL_008.E203DiffColumn.ColumnName, bolNegative)
            End Get

        End Property


        Public Property E203Ant() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.E203AntColumn), Me.dtBIL_008.E203AntColumn.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.E203AntColumn), value, Me.dtBIL_008.E203AntColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property E203Ant(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.E203AntColumn), Me.dtBIL_008.E203AntColumn.ColumnName, bolNegative)
            End Get

        End Property


        ''' <summary>
        ''' This column is read with GetFieldString, which takes no sign flag, so unlike the Long
        ''' columns it has no bolNegative overload. The value passes through as a string and is not
        ''' interpreted here.
        ''' </summary>
        Public Property IncTabCommValore() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.IncTabCommValoreColumn), Me.dtBIL_008.IncTabCommValoreColumn.ColumnName)
            End Get

            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.IncTabCommValoreColumn), value, Me.dtBIL_008.IncTabCommValoreColumn.ColumnName)
            End Set
        End Property


        Public Property A1Var() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.A1VarColumn), Me.dtBIL_008.A1VarColumn.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.A1VarColumn), value, Me.dtBIL_008.A1VarColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property A1Var(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.A1VarColumn), Me.dtBIL_008.A1VarColumn.ColumnName, bolNegative)
            End Get

        End Property


        Public Property A2Var() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.A2VarColumn), Me.dtBIL_008.A2VarColumn.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.A2VarColumn), value, Me.dtBIL_008.A2VarColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property A2Var(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.A2VarColumn), Me.dtBIL_008.A2VarColumn.ColumnName, bolNegative)
            End Get

        End Property


        Public Property A3Var() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.A3VarColumn), Me.dtBIL_008.A3VarColumn.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.A3VarColumn), value, Me.dtBIL_008.A3VarColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property A3Var(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.A3VarColumn), Me.dtBIL_008.A3VarColumn.ColumnName, bolNegative)
            End Get

        End Property


        Public Property A4Var() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.A4VarColumn), Me.dtBIL_008.A4VarColumn.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.A4VarColumn), value, Me.dtBIL_008.A4VarColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property A4Var(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.A4VarColumn), Me.dtBIL_008.A4VarColumn.ColumnName, bolNegative)
            End Get

        End Property


        Public Property A5Var() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.A5VarColumn), Me.dtBIL_008.A5VarColumn.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.A5VarColumn), value, Me.dtBIL_008.A5VarColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property A5Var(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.A5VarColumn), Me.dtBIL_008.A5VarColumn.ColumnName, bolNegative)
            End Get

        End Property


        ''' <summary>
        ''' AVar is stored in a column of bridator own next to A1Var to A5Var. Nothing here derives it
        ''' from them, so setting A1Var to A5Var leaves AVar as it was, and AVar keeps whatever was
        ''' last set.
        ''' </summary>
        Public Property AVar() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AVarColumn), Me.dtBIL_008.AVarColumn.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.AVarColumn), value, Me.dtBIL_008.AVarColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property AVar(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AVarColumn), Me.dtBIL_008.AVarColumn.ColumnName, bolNegative)
            End Get

        End Property


        ''' <summary>
        ''' This is stored as a string, not a Boolean. Whatever values mark the detail as included
        ''' are decided by callers, not by this row.
        ''' </summary>
        Public Property IncludiDettA1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.IncludiDettA1Column), Me.dtBIL_008.IncludiDettA1Column.ColumnName)
            End Get

            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.IncludiDettA1Column), value, Me.dtBIL_008.IncludiDettA1Column.ColumnName)
            End Set
        End Property


        Public Property IncludiDettA5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.IncludiDettA5Column), Me.dtBIL_008.IncludiDettA5Column.ColumnName)
            End Get

            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.IncludiDettA5Column), value, Me.dtBIL_008.IncludiDettA5Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' TotDettA1, Q_TotDettA1 and the IncludiDettA1 column are stored separately. Setting any
        ''' one of them never changes the others, so callers keep them consistent. The same holds
        ''' for the A5, B6 and B7 groups below.
        ''' </summary>
        Public Property TotDettA1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettA1Column), Me.dtBIL_008.TotDettA1Column.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.TotDettA1Column), value, Me.dtBIL_008.TotDettA1Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property TotDettA1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettA1Column), Me.dtBIL_008.TotDettA1Column.ColumnName, bolNegative)
            End Get

        End Property


        Public Property Q_TotDettA1() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettA1Column), Me.dtBIL_008.Q_TotDettA1Column.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.Q_TotDettA1Column), value, Me.dtBIL_008.Q_TotDettA1Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property Q_TotDettA1(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettA1Column), Me.dtBIL_008.Q_TotDettA1Column.ColumnName, bolNegative)
            End Get

        End Property


        Public Property TotDettA5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettA5Column), Me.dtBIL_008.TotDettA5Column.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.TotDettA5Column), value, Me.dtBIL_008.TotDettA5Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property TotDettA5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettA5Column), Me.dtBIL_008.TotDettA5Column.ColumnName, bolNegative)
            End Get

        End Property


        Public Property Q_TotDettA5() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettA5Column), Me.dtBIL_008.Q_TotDettA5Column.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.Q_TotDettA5Column), value, Me.dtBIL_008.Q_TotDettA5Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property Q_TotDettA5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettA5Column), Me.dtBIL_008.Q_TotDettA5Column.ColumnName, bolNegative)
            End Get

        End Property


        Public Property IncludiDettB6() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.IncludiDettB6Column), Me.dtBIL_008.IncludiDettB6Column.ColumnName)
            End Get

            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.IncludiDettB6Column), value, Me.dtBIL_008.IncludiDettB6Column.ColumnName)
            End Set
        End Property


        Public Property TotDettB6() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB6Column), Me.dtBIL_008.TotDettB6Column.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.TotDettB6Column), value, Me.dtBIL_008.TotDettB6Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property TotDettB6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB6Column), Me.dtBIL_008.TotDettB6Column.ColumnName, bolNegative)
            End Get

        End Property


        Public Property Q_TotDettB6() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB6Column), Me.dtBIL_008.Q_TotDettB6Column.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.Q_TotDettB6Column), value, Me.dtBIL_008.Q_TotDettB6Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property Q_TotDettB6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB6Column), Me.dtBIL_008.Q_TotDettB6Column.ColumnName, bolNegative)
            End Get

        End Property


        Public Property IncludiDettB7() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.IncludiDettB7Column), Me.dtBIL_008.IncludiDettB7Column.ColumnName)
            End Get

            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_008.IncludiDettB7Column), value, Me.dtBIL_008.IncludiDettB7Column.ColumnName)
            End Set
        End Property


        Public Property TotDettB7() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB7Column), Me.dtBIL_008.TotDettB7Column.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.TotDettB7Column), value, Me.dtBIL_008.TotDettB7Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property TotDettB7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB7Column), Me.dtBIL_008.TotDettB7Column.ColumnName, bolNegative)
            End Get

        End Property


        Public Property Q_TotDettB7() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB7Column), Me.dtBIL_008.Q_TotDettB7Column.ColumnName, False)
            End Get

            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_008.Q_TotDettB7Column), value, Me.dtBIL_008.Q_TotDettB7Column.ColumnName)
            End Set
        End Property

    End Class

End Class
