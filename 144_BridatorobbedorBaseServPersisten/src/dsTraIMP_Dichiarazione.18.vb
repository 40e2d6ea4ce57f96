Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_035Row
        Inherits DataRowBase

#Region " Strongly typed fields for table IMP_035 "

        Public Property Q_137() As Decimal
            Get
                ' The getter always passes False as the sign flag. A caller who wants the value
                ' with the flag set must call GetQ_137(True). The indexer hands over the raw
                ' stored object, which is DBNull.Value for an empty field, so GetFieldDec alone
                ' decides what an empty amount reads as.
                Return GetFieldDec(Me.Item(dtIMP_035.Q_137Column), dtIMP_035.Q_137Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' This setter does no range, sign or null check of bridator own. It hands the value and
                ' the column name straight to SetField, so any such rule applies only if SetField
                ' enforces it.
                SetField(Me.Item(dtIMP_035.Q_137Column), value, dtIMP_035.Q_137Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the same read as the Q_137 getter, with the sign flag left to the caller.
        ''' GetQ_137(False) returns exactly what the property returns.
        ''' </summary>
        Public Overloads Function GetQ_137(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_137Column), dtIMP_035.Q_137Column.ColumnName, bolNegative)
        End Function

        Public Property Q_138() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_138Column), dtIMP_035.Q_138Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_138Column), value, dtIMP_035.Q_138Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_138(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_138Column), dtIMP_035.Q_138Column.ColumnName, bolNegative)
        End Function

        Public Property Q_139() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_139Column), dtIMP_035.Q_139Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_139Column), value, dtIMP_035.Q_139Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_139(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_139Column), dtIMP_035.Q_139Column.ColumnName, bolNegative)
        End Function

        ''' <summary>
        ''' Short fields call GetFieldShort with only the value and column name, without a sign
        ''' flag, so no GetQ_140_Calc(Boolean) function exists to pair with this property.
        ''' </summary>
        Public Property Q_140_Calc() As Short
            Get
                Return GetFieldShort(Me.Item(dtIMP_035.Q_140_CalcColumn), dtIMP_035.Q_140_CalcColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me.Item(dtIMP_035.Q_140_CalcColumn), value, dtIMP_035.Q_140_CalcColumn.ColumnName)
            End Set
        End Property

        Public Property Q_140() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_140Column), dtIMP_035.Q_140Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_140Column), value, dtIMP_035.Q_140Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_140(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_140Column), dtIMP_035.Q_140Column.ColumnName, bolNegative)
        End Function

        Public Property Q_142_Calc() As Short
            Get
                Return GetFieldShort(Me.Item(dtIMP_035.Q_142_CalcColumn), dtIMP_035.Q_142_CalcColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me.Item(dtIMP_035.Q_142_CalcColumn), value, dtIMP_035.Q_142_CalcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Every Decimal amount repeats the same three members as Q_137: a getter passing False, a
        ''' setter through SetField, and a GetX(Boolean) function. When adding or renaming an
        ''' amount, all three must name the same column, or reads and writes will hit different
        ''' fields while still compiling.
        ''' </summary>
        Public Property Q_142() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_142Column), dtIMP_035.Q_142Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_142Column), value, dtIMP_035.Q_142Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_142(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_142Column), dtIMP_035.Q_142Column.ColumnName, bolNegative)
        End Function

        Public Property Q_143() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_143Column), dtIMP_035.Q_143Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_143Column), value, dtIMP_035.Q_143Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_143(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_143Column), dtIMP_035.Q_143Column.ColumnName, bolNegative)
        End Function

        Public Property Q_154() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_154Column), dtIMP_035.Q_154Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_154Column), value, dtIMP_035.Q_154Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_154(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_154Column), dtIMP_035.Q_154Column.ColumnName, bolNegative)
        End Function

        Public Property Q_156() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_156Column), dtIMP_035.Q_156Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_156Column), value, dtIMP_035.Q_156Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_156(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_156Column), dtIMP_035.Q_156Column.ColumnName, bolNegative)
        End Function

        Public Property Q_157() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_157Column), dtIMP_035.Q_157Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_157Column), value, dtIMP_035.Q_157Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_157(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_157Column), dtIMP_035.Q_157Column.ColumnName, bolNegative)
        End Function

        Public Property Q_158() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_158Column), dtIMP_035.Q_158Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_158Column), value, dtIMP_035.Q_158Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_158(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_158Column), dtIMP_035.Q_158Column.ColumnName, bolNegative)
        End Function

        ''' <summary>
        ''' This is the only text field in the section. Like the Short fields, it has no sign-flag
        ''' read, and bridator value reaches SetField unchanged.
        ''' </summary>
        Public Property Fille05() As String
            Get
                Return GetFieldString(Me.Item(dtIMP_035.Fille05Column), dtIMP_035.Fille05Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(dtIMP_035.Fille05Column), value, dtIMP_035.Fille05Column.ColumnName)
            End Set
        End Property

        Public Property Q_159() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_159Column), dtIMP_035.Q_159Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_159Column), value, dtIMP_035.Q_159Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_159(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_159Column), dtIMP_035.Q_159Column.ColumnName, bolNegative)
        End Function

        ''' <summary>
        ''' This is the same Short pattern as Q_140_Calc and Q_142_Calc. A caller cannot request a
        ''' flagged read here.
        ''' </summary>
        Public Property Rias01_Calc() As Short
            Get
                Return GetFieldShort(Me.Item(dtIMP_035.Rias01_CalcColumn), dtIMP_035.Rias01_CalcColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me.Item(dtIMP_035.Rias01_CalcColumn), value, dtIMP_035.Rias01_CalcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Q_Rias01 follows the Decimal pattern even though bridator name differs from the numbered
        ''' amounts. Bridator GetQ_Rias01(Boolean) function must stay on the same column as the property.
        ''' </summary>
        Public Property Q_Rias01() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_Rias01Column), dtIMP_035.Q_Rias01Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_Rias01Column), value, dtIMP_035.Q_Rias01Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_Rias01(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_Rias01Column), dtIMP_035.Q_Rias01Column.ColumnName, bolNegative)
        End Function

        ''' <summary>
        ''' The getter reads the stored column and does not add up other fields. Any total held here
        ''' is whatever was last written through the setter or loaded into the row.
        ''' </summary>
        Public Property Q_Minu01Tot() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_Minu01TotColumn), dtIMP_035.Q_Minu01TotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_Minu01TotColumn), value, dtIMP_035.Q_Minu01TotColumn.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_Minu01Tot(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_Minu01TotColumn), dtIMP_035.Q_Minu01TotColumn.ColumnName, bolNegative)
        End Function

        Public Property Q_167() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_167Column), dtIMP_035.Q_167Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_167Column), value, dtIMP_035.Q_167Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_167(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_167Column), dtIMP_035.Q_167Column.ColumnName, bolNegative)
        End Function

        Public Property Q_171() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_171Column), dtIMP_035.Q_171Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_171Column), value, dtIMP_035.Q_171Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_171(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_171Column), dtIMP_035.Q_171Column.ColumnName, bolNegative)
        End Function

        Public Property Q_172() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_172Column), dtIMP_035.Q_172Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_172Column), value, dtIMP_035.Q_172Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_172(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_172Column), dtIMP_035.Q_172Column.ColumnName, bolNegative)
        End Function

        Public Property Q_173() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_173Column), dtIMP_035.Q_173Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_173Column), value, dtIMP_035.Q_173Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_173(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_173Column), dtIMP_035.Q_173Column.ColumnName, bolNegative)
        End Function

        Public Property Q_174() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_174Column), dtIMP_035.Q_174Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_174Column), value, dtIMP_035.Q_174Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_174(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_174Column), dtIMP_035.Q_174Column.ColumnName, bolNegative)
        End Function

        Public Property Q_175() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_175Column), dtIMP_035.Q_175Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_175Column), value, dtIMP_035.Q_175Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_175(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_175Column), dtIMP_035.Q_175Column.ColumnName, bolNegative)
        End Function

        Public Property Q_176() As Decimal
            Get
                Return GetFieldDec(Me.Item(dtIMP_035.Q_176Column), dtIMP_035.Q_176Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(dtIMP_035.Q_176Column), value, dtIMP_035.Q_176Column.ColumnName)
            End Set
        End Property
        Public Overloads Function GetQ_176(ByVal bolNegative As Boolean) As Decimal
            Return GetFieldDec(Me.Item(dtIMP_035.Q_176Column), dtIMP_035.Q_176Column.ColumnName, bolNegative)
        End Function

#End Region

    End Class

End Class
