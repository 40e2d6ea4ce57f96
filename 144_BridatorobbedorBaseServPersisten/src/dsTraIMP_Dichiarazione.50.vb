Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This column has only a signed read. There is no parameterless overload and no setter, so
        ''' callers must always pass the flag and cannot write this value through this class.
        ''' </summary>
        Public ReadOnly Property EsenteNaviIntPlus(ByVal bolNegative As Boolean) As Long
            Get
                ' Raw cell content, possibly DBNull, handed as is to the base class for
                ' conversion.
                Dim obj As Object = MyBase.Item(dtIMP_072.EsenteNaviIntPlusColumn)
                ' The sign flag is forwarded untouched. How it changes the result is decided
                ' entirely by GetFieldlong.
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.EsenteNaviIntPlusColumn.ColumnName, bolNegative)
                ' Even a read assigns the cell, and the value written is whatever obj holds after
                ' the conversion call. The assignment goes through the DataRow indexer, so it
                ' raises ColumnChanging and ColumnChanged and throws on a read-only column. No
                ' getter in this class is free of side effects.
                MyBase.Item(dtIMP_072.EsenteNaviIntPlusColumn) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' The getter is the unsigned read and returns the same as F119_c1(False).
        ''' </summary>
        Public Property F119_c1 As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c1Column)
                ' False keeps this getter identical to the signed overload called with False. If
                ' the default sign handling changes, change both together.
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F119_c1Column.ColumnName, False)
                ' Same write-back as in the signed reads. Reading this property can modify the row
                ' or mark it.
                MyBase.Item(dtIMP_072.F119_c1Column) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                ' The current cell is read first so SetField receives the existing content
                ' together with the new value. Without this read obj would start as Nothing.
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c1Column)
                MyBase.SetField(obj, value, dtIMP_072.F119_c1Column.ColumnName)
                ' The row receives obj, not value. The new value reaches the row only through what
                ' SetField leaves in obj. If obj comes back unchanged, this line just rewrites the
                ' old content.
                MyBase.Item(dtIMP_072.F119_c1Column) = obj
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic tells this read-only overload apart from the plain property by bridator
        ''' argument. F119_c1 reads unsigned, F119_c1(True) reads with the sign applied, and writes
        ''' always go through the parameterless setter.
        ''' </summary>
        Public ReadOnly Property F119_c1(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c1Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F119_c1Column.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.F119_c1Column) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' Same read, write-back and set sequence as F119_c1. The flag-taking overload below reads
        ''' the same column.
        ''' </summary>
        Public Property F119_c2 As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c2Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F119_c2Column.ColumnName, False)
                MyBase.Item(dtIMP_072.F119_c2Column) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c2Column)
                MyBase.SetField(obj, value, dtIMP_072.F119_c2Column.ColumnName)
                MyBase.Item(dtIMP_072.F119_c2Column) = obj
            End Set
        End Property

        Public ReadOnly Property F119_c2(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c2Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F119_c2Column.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.F119_c2Column) = obj
                Return objValue
            End Get
        End Property

        Public Property F119_c3 As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c3Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F119_c3Column.ColumnName, False)
                MyBase.Item(dtIMP_072.F119_c3Column) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c3Column)
                MyBase.SetField(obj, value, dtIMP_072.F119_c3Column.ColumnName)
                MyBase.Item(dtIMP_072.F119_c3Column) = obj
            End Set
        End Property

        Public ReadOnly Property F119_c3(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c3Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F119_c3Column.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.F119_c3Column) = obj
                Return objValue
            End Get
        End Property

        Public Property F119_c4 As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c4Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F119_c4Column.ColumnName, False)
                MyBase.Item(dtIMP_072.F119_c4Column) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c4Column)
                MyBase.SetField(obj, value, dtIMP_072.F119_c4Column.ColumnName)
                MyBase.Item(dtIMP_072.F119_c4Column) = obj
            End Set
        End Property

        Public ReadOnly Property F119_c4(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F119_c4Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F119_c4Column.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.F119_c4Column) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' The F120 amounts follow the F119 pattern exactly. Each pair of overloads shares one
        ''' column, so a write through the setter shows up in both reads.
        ''' </summary>
        Public Property F120_c4 As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c4Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F120_c4Column.ColumnName, False)
                MyBase.Item(dtIMP_072.F120_c4Column) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c4Column)
                MyBase.SetField(obj, value, dtIMP_072.F120_c4Column.ColumnName)
                MyBase.Item(dtIMP_072.F120_c4Column) = obj
            End Set
        End Property

        Public ReadOnly Property F120_c4(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c4Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F120_c4Column.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.F120_c4Column) = obj
                Return objValue
            End Get
        End Property

        Public Property F120_c5 As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c5Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F120_c5Column.ColumnName, False)
                MyBase.Item(dtIMP_072.F120_c5Column) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c5Column)
                MyBase.SetField(obj, value, dtIMP_072.F120_c5Column.ColumnName)
                MyBase.Item(dtIMP_072.F120_c5Column) = obj
            End Set
        End Property

        Public ReadOnly Property F120_c5(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c5Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F120_c5Column.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.F120_c5Column) = obj
                Return objValue
            End Get
        End Property

        Public Property F120_c6 As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c6Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F120_c6Column.ColumnName, False)
                MyBase.Item(dtIMP_072.F120_c6Column) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c6Column)
                MyBase.SetField(obj, value, dtIMP_072.F120_c6Column.ColumnName)
                MyBase.Item(dtIMP_072.F120_c6Column) = obj
            End Set
        End Property

        Public ReadOnly Property F120_c6(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c6Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F120_c6Column.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.F120_c6Column) = obj
                Return objValue
            End Get
        End Property

        Public Property F120_c7 As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c7Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F120_c7Column.ColumnName, False)
                MyBase.Item(dtIMP_072.F120_c7Column) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c7Column)
                MyBase.SetField(obj, value, dtIMP_072.F120_c7Column.ColumnName)
                MyBase.Item(dtIMP_072.F120_c7Column) = obj
            End Set
        End Property

        Public ReadOnly Property F120_c7(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F120_c7Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F120_c7Column.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.F120_c7Column) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' F121_NoTrasAtt and F121_TrasAtt are independent columns. Setting one never touches the
        ''' other, and nothing here checks them against each other.
        ''' </summary>
        Public Property F121_NoTrasAtt As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F121_NoTrasAttColumn)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F121_NoTrasAttColumn.ColumnName, False)
                MyBase.Item(dtIMP_072.F121_NoTrasAttColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.F121_NoTrasAttColumn)
                MyBase.SetField(obj, value, dtIMP_072.F121_NoTrasAttColumn.ColumnName)
                MyBase.Item(dtIMP_072.F121_NoTrasAttColumn) = obj
            End Set
        End Property

        Public ReadOnly Property F121_NoTrasAtt(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F121_NoTrasAttColumn)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F121_NoTrasAttColumn.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.F121_NoTrasAttColumn) = obj
                Return objValue
            End Get
        End Property

        Public Property F121_TrasAtt As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F121_TrasAttColumn)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F121_TrasAttColumn.ColumnName, False)
                MyBase.Item(dtIMP_072.F121_TrasAttColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.F121_TrasAttColumn)
                MyBase.SetField(obj, value, dtIMP_072.F121_TrasAttColumn.ColumnName)
                MyBase.Item(dtIMP_072.F121_TrasAttColumn) = obj
            End Set
        End Property

        Public ReadOnly Property F121_TrasAtt(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.F121_TrasAttColumn)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.F121_TrasAttColumn.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.F121_TrasAttColumn) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' Code column read through GetFieldString, which takes no sign flag, so there is no signed
        ''' overload. The setter hands a Nothing value to SetField as it is.
        ''' </summary>
        Public Property VarAumCod18 As String
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.VarAumCod18Column)
                Dim objValue As String = MyBase.GetFieldString(obj, dtIMP_072.VarAumCod18Column.ColumnName)
                MyBase.Item(dtIMP_072.VarAumCod18Column) = obj
                Return objValue
            End Get
            Set(ByVal value As String)
                Dim obj As Object = MyBase.Item(dtIMP_072.VarAumCod18Column)
                MyBase.SetField(obj, value, dtIMP_072.VarAumCod18Column.ColumnName)
                MyBase.Item(dtIMP_072.VarAumCod18Column) = obj
            End Set
        End Property

        ''' <summary>
        ''' Stored independently of VarAumCod18. Setting the code does not clear or adjust this
        ''' value, and the reverse holds too.
        ''' </summary>
        Public Property VarAumVal18 As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.VarAumVal18Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.VarAumVal18Column.ColumnName, False)
                MyBase.Item(dtIMP_072.VarAumVal18Column) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.VarAumVal18Column)
                MyBase.SetField(obj, value, dtIMP_072.VarAumVal18Column.ColumnName)
                MyBase.Item(dtIMP_072.VarAumVal18Column) = obj
            End Set
        End Property

        Public ReadOnly Property VarAumVal18(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.VarAumVal18Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.VarAumVal18Column.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.VarAumVal18Column) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' Same Long pattern. The write-back in both getters means reading either overload can
        ''' raise column events.
        ''' </summary>
        Public Property CompPosDivALTA As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.CompPosDivALTAColumn)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.CompPosDivALTAColumn.ColumnName, False)
                MyBase.Item(dtIMP_072.CompPosDivALTAColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.CompPosDivALTAColumn)
                MyBase.SetField(obj, value, dtIMP_072.CompPosDivALTAColumn.ColumnName)
                MyBase.Item(dtIMP_072.CompPosDivALTAColumn) = obj
            End Set
        End Property

        Public ReadOnly Property CompPosDivALTA(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.CompPosDivALTAColumn)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.CompPosDivALTAColumn.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.CompPosDivALTAColumn) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' Same Long pattern. The signed overload below reads the same column, so a negative stored
        ''' value and the sign flag meet only inside GetFieldlong.
        ''' </summary>
        Public Property C10CompNeg_PF As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.C10CompNeg_PFColumn)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.C10CompNeg_PFColumn.ColumnName, False)
                MyBase.Item(dtIMP_072.C10CompNeg_PFColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.C10CompNeg_PFColumn)
                MyBase.SetField(obj, value, dtIMP_072.C10CompNeg_PFColumn.ColumnName)
                MyBase.Item(dtIMP_072.C10CompNeg_PFColumn) = obj
            End Set
        End Property

        Public ReadOnly Property C10CompNeg_PF(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.C10CompNeg_PFColumn)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.C10CompNeg_PFColumn.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.C10CompNeg_PFColumn) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' Flag column read as Short through GetFieldShort, which takes no sign option, so there is
        ''' no overload. A wider integer converted to Short must stay within -32768 to 32767, or the
        ''' conversion throws OverflowException before the setter runs.
        ''' </summary>
        Public Property SpeNewCostDedFlag As Short
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.SpeNewCostDedFlagColumn)
                Dim objValue As Short = MyBase.GetFieldShort(obj, dtIMP_072.SpeNewCostDedFlagColumn.ColumnName)
                MyBase.Item(dtIMP_072.SpeNewCostDedFlagColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Short)
                Dim obj As Object = MyBase.Item(dtIMP_072.SpeNewCostDedFlagColumn)
                MyBase.SetField(obj, value, dtIMP_072.SpeNewCostDedFlagColumn.ColumnName)
                MyBase.Item(dtIMP_072.SpeNewCostDedFlagColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Same Short flag pattern. It is a separate column from VarDimVal81 and VarDimCod81, and
        ''' nothing here keeps them consistent.
        ''' </summary>
        Public Property VarDimVal13_Flag As Short
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.VarDimVal13_FlagColumn)
                Dim objValue As Short = MyBase.GetFieldShort(obj, dtIMP_072.VarDimVal13_FlagColumn.ColumnName)
                MyBase.Item(dtIMP_072.VarDimVal13_FlagColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Short)
                Dim obj As Object = MyBase.Item(dtIMP_072.VarDimVal13_FlagColumn)
                MyBase.SetField(obj, value, dtIMP_072.VarDimVal13_FlagColumn.ColumnName)
                MyBase.Item(dtIMP_072.VarDimVal13_FlagColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Code column paired by name with VarDimVal81 but written independently. An empty or
        ''' Nothing code does not reset the value.
        ''' </summary>
        Public Property VarDimCod81 As String
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.VarDimCod81Column)
                Dim objValue As String = MyBase.GetFieldString(obj, dtIMP_072.VarDimCod81Column.ColumnName)
                MyBase.Item(dtIMP_072.VarDimCod81Column) = obj
                Return objValue
            End Get
            Set(ByVal value As String)
                Dim obj As Object = MyBase.Item(dtIMP_072.VarDimCod81Column)
                MyBase.SetField(obj, value, dtIMP_072.VarDimCod81Column.ColumnName)
                MyBase.Item(dtIMP_072.VarDimCod81Column) = obj
            End Set
        End Property

        ''' <summary>
        ''' Same Long pattern with a signed overload below. The code column above has no influence
        ''' on this read.
        ''' </summary>
        Public Property VarDimVal81 As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.VarDimVal81Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.VarDimVal81Column.ColumnName, False)
                MyBase.Item(dtIMP_072.VarDimVal81Column) = obj
                Return objValue
            End Get
            Set(ByVal value As Long)
                Dim obj As Object = MyBase.Item(dtIMP_072.VarDimVal81Column)
                MyBase.SetField(obj, value, dtIMP_072.VarDimVal81Column.ColumnName)
                MyBase.Item(dtIMP_072.VarDimVal81Column) = obj
            End Set
        End Property

        Public ReadOnly Property VarDimVal81(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.VarDimVal81Column)
                Dim objValue As Long = MyBase.GetFieldlong(obj, dtIMP_072.VarDimVal81Column.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.VarDimVal81Column) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' Calcolo and CalcoloImpAntIRES are separate Short columns. Nothing in this class keeps
        ''' them in step.
        ''' </summary>
        Public Property Calcolo As Short
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.CalcoloColumn)
                Dim objValue As Short = MyBase.GetFieldShort(obj, dtIMP_072.CalcoloColumn.ColumnName)
                MyBase.Item(dtIMP_072.CalcoloColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Short)
                Dim obj As Object = MyBase.Item(dtIMP_072.CalcoloColumn)
                MyBase.SetField(obj, value, dtIMP_072.CalcoloColumn.ColumnName)
                MyBase.Item(dtIMP_072.CalcoloColumn) = obj
            End Set
        End Property

        Public Property CalcoloImpAntIRES As Short
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.CalcoloImpAntIRESColumn)
                Dim objValue As Short = MyBase.GetFieldShort(obj, dtIMP_072.CalcoloImpAntIRESColumn.ColumnName)
                MyBase.Item(dtIMP_072.CalcoloImpAntIRESColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Short)
                Dim obj As Object = MyBase.Item(dtIMP_072.CalcoloImpAntIRESColumn)
                MyBase.SetField(obj, value, dtIMP_072.CalcoloImpAntIRESColumn.ColumnName)
                MyBase.Item(dtIMP_072.CalcoloImpAntIRESColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' This column and the three IntPassFin columns after it are Decimal and go through
        ''' GetFieldDec, so fractional parts survive, unlike the Long amounts above. Copying one
        ''' into a Long property converts with rounding: 1234.56 becomes 1235, and 2.5 becomes 2
        ''' because halves round to even.
        ''' </summary>
        Public Property IntPassFin As Decimal
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinColumn)
                ' False matches the plain Long getters, so IntPassFin returns the same as
                ' IntPassFin(False).
                Dim objValue As Decimal = MyBase.GetFieldDec(obj, dtIMP_072.IntPassFinColumn.ColumnName, False)
                MyBase.Item(dtIMP_072.IntPassFinColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Decimal)
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinColumn)
                MyBase.SetField(obj, value, dtIMP_072.IntPassFinColumn.ColumnName)
                MyBase.Item(dtIMP_072.IntPassFinColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Signed Decimal read. The flag reaches GetFieldDec exactly as it reaches GetFieldlong in
        ''' the Long overloads.
        ''' </summary>
        Public ReadOnly Property IntPassFin(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinColumn)
                Dim objValue As Decimal = MyBase.GetFieldDec(obj, dtIMP_072.IntPassFinColumn.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.IntPassFinColumn) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' Same Decimal pattern. It is stored separately from IntPassFin, and nothing here computes
        ''' one from the other.
        ''' </summary>
        Public Property IntPassFinCont As Decimal
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinContColumn)
                Dim objValue As Decimal = MyBase.GetFieldDec(obj, dtIMP_072.IntPassFinContColumn.ColumnName, False)
                MyBase.Item(dtIMP_072.IntPassFinContColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Decimal)
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinContColumn)
                MyBase.SetField(obj, value, dtIMP_072.IntPassFinContColumn.ColumnName)
                MyBase.Item(dtIMP_072.IntPassFinContColumn) = obj
            End Set
        End Property

        Public ReadOnly Property IntPassFinCont(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinContColumn)
                Dim objValue As Decimal = MyBase.GetFieldDec(obj, dtIMP_072.IntPassFinContColumn.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.IntPassFinContColumn) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' Same Decimal pattern and the same write-back on read.
        ''' </summary>
        Public Property IntPassFinColl As Decimal
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinCollColumn)
                Dim objValue As Decimal = MyBase.GetFieldDec(obj, dtIMP_072.IntPassFinCollColumn.ColumnName, False)
                MyBase.Item(dtIMP_072.IntPassFinCollColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Decimal)
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinCollColumn)
                MyBase.SetField(obj, value, dtIMP_072.IntPassFinCollColumn.ColumnName)
                MyBase.Item(dtIMP_072.IntPassFinCollColumn) = obj
            End Set
        End Property

        Public ReadOnly Property IntPassFinColl(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinCollColumn)
                Dim objValue As Decimal = MyBase.GetFieldDec(obj, dtIMP_072.IntPassFinCollColumn.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.IntPassFinCollColumn) = obj
                Return objValue
            End Get
        End Property

        ''' <summary>
        ''' A separate stored column. Nothing here derives it from IntPassFin, IntPassFinCont or
        ''' IntPassFinColl, so any agreement among them is up to the callers.
        ''' </summary>
        Public Property IntPassFinControl As Decimal
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinControlColumn)
                Dim objValue As Decimal = MyBase.GetFieldDec(obj, dtIMP_072.IntPassFinControlColumn.ColumnName, False)
                MyBase.Item(dtIMP_072.IntPassFinControlColumn) = obj
                Return objValue
            End Get
            Set(ByVal value As Decimal)
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinControlColumn)
                MyBase.SetField(obj, value, dtIMP_072.IntPassFinControlColumn.ColumnName)
                MyBase.Item(dtIMP_072.IntPassFinControlColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Like every getter in this class, this signed read writes the cell back after conversion.
        ''' </summary>
        Public ReadOnly Property IntPassFinControl(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = MyBase.Item(dtIMP_072.IntPassFinControlColumn)
                Dim objValue As Decimal = MyBase.GetFieldDec(obj, dtIMP_072.IntPassFinControlColumn.ColumnName, bolNegative)
                MyBase.Item(dtIMP_072.IntPassFinControlColumn) = obj
                Return objValue
            End Get
        End Property


    End Class

End Class
