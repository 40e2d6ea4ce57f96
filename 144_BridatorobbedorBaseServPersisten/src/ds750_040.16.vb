Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        '-----------------------------------
        Public Property NumRifTransf() As String
            Get
                ' Each accessor follows the same three steps. It reads the raw cell into obj,
                ' hands obj and the column name to a base helper, then stores obj back into the
                ' same column. Keep these steps in this order, because the write-back stores
                ' whatever obj holds after the helper returns.
                Dim obj As Object = Me(Me.dt750_040.NumRifTransfColumn)
                ' The column name, not the column object, is what the helper receives. Renaming a
                ' column in the table therefore changes the name passed here without any change to
                ' this code.
                Dim str As String = MyBase.GetFieldString(obj, Me.dt750_040.NumRifTransfColumn.ColumnName)
                ' The getter also assigns the column, so a plain read raises the table's
                ' ColumnChanging and ColumnChanged events. The column must accept writes, because
                ' a read-only column makes reading this property throw.
                Me(Me.dt750_040.NumRifTransfColumn) = obj
                Return str
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me(Me.dt750_040.NumRifTransfColumn)
                ' Value is never assigned straight to the column. It goes through the base helper
                ' with obj, and only the write-back on the next line puts the result into the row.
                ' Assigning Value directly here would bypass whatever handling the helper applies.
                MyBase.SetField(obj, Value, Me.dt750_040.NumRifTransfColumn.ColumnName)
                ' Without this write-back, the setter leaves the row unchanged unless the helper
                ' itself writes to the row.
                Me(Me.dt750_040.NumRifTransfColumn) = obj
            End Set
        End Property

        '-----------------------------------
        Public Property NumRighi1UltIS211() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.NumRighi1UltIS211Column)
                ' The parameterless getter always passes False as the sign flag. It returns the
                ' same value as NumRighi1UltIS211(False).
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.NumRighi1UltIS211Column.ColumnName, False)
                Me(Me.dt750_040.NumRighi1UltIS211Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                ' Long amounts share the same setter path as strings. SetField receives a Long
                ' here, so changing the property type also changes what SetField is handed.
                Dim obj As Object = Me(Me.dt750_040.NumRighi1UltIS211Column)
                MyBase.SetField(obj, Value, Me.dt750_040.NumRighi1UltIS211Column.ColumnName)
                Me(Me.dt750_040.NumRighi1UltIS211Column) = obj
            End Set
        End Property
        ''' <summary>
        ''' This read-only overload forwards the caller's bolNegative to the helper and reads the
        ''' same column as the read-write property above. Writing is only possible through the
        ''' parameterless form. A call like NumRighi1UltIS211(True) = x does not compile.
        ''' </summary>
        Public ReadOnly Property NumRighi1UltIS211(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.NumRighi1UltIS211Column)
                ' Apart from the flag, this body must stay identical to the parameterless getter,
                ' including the write-back. Otherwise the two forms would leave the row in
                ' different states after a read.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.NumRighi1UltIS211Column.ColumnName, bolNegative)
                Me(Me.dt750_040.NumRighi1UltIS211Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property RipEuroCampione() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.RipEuroCampioneColumn)
                ' This follows the same read, helper, write-back pattern with the sign flag fixed
                ' at False. RipEuroCampione(False) returns the same value.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.RipEuroCampioneColumn.ColumnName, False)
                Me(Me.dt750_040.RipEuroCampioneColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.RipEuroCampioneColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.RipEuroCampioneColumn.ColumnName)
                Me(Me.dt750_040.RipEuroCampioneColumn) = obj
            End Set
        End Property
        ''' <summary>
        ''' The overload exists so callers can ask for the value with bolNegative set. The flag only
        ''' reaches GetFieldlong, and it never affects what the setter stores.
        ''' </summary>
        Public ReadOnly Property RipEuroCampione(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.RipEuroCampioneColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.RipEuroCampioneColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.RipEuroCampioneColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property RipFranchiCampione() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.RipFranchiCampioneColumn)
                ' Same pattern as the other Long columns. RipFranchiCampione and RipEuroCampione
                ' use separate columns, so writing one leaves the other unchanged.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.RipFranchiCampioneColumn.ColumnName, False)
                Me(Me.dt750_040.RipFranchiCampioneColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.RipFranchiCampioneColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.RipFranchiCampioneColumn.ColumnName)
                Me(Me.dt750_040.RipFranchiCampioneColumn) = obj
            End Set
        End Property
        Public ReadOnly Property RipFranchiCampione(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.RipFranchiCampioneColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.RipFranchiCampioneColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.RipFranchiCampioneColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR20() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR20Column)
                ' Same pattern as above. IR20, IR21 and the later IR columns each map one property
                ' to one column of the same name plus "Column".
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR20Column.ColumnName, False)
                Me(Me.dt750_040.IR20Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR20Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR20Column.ColumnName)
                Me(Me.dt750_040.IR20Column) = obj
            End Set
        End Property
        ''' <summary>
        ''' This overload forwards bolNegative unchanged and shares the IR20 column with the
        ''' read-write property.
        ''' </summary>
        Public ReadOnly Property IR20(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR20Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR20Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR20Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR21() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR21Column)
                ' Same Long pattern, with the sign flag fixed at False.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR21Column.ColumnName, False)
                Me(Me.dt750_040.IR21Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR21Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR21Column.ColumnName)
                Me(Me.dt750_040.IR21Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR21(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR21Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR21Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR21Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property CreAceIR() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreAceIRColumn)
                ' Same Long pattern. CreAceIR and CreAceIRRes are separate columns, and neither
                ' accessor reads or adjusts the other.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreAceIRColumn.ColumnName, False)
                Me(Me.dt750_040.CreAceIRColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.CreAceIRColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.CreAceIRColumn.ColumnName)
                Me(Me.dt750_040.CreAceIRColumn) = obj
            End Set
        End Property
        Public ReadOnly Property CreAceIR(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreAceIRColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreAceIRColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.CreAceIRColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property CreAceIRRes() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreAceIRResColumn)
                ' Same Long pattern, with the sign flag fixed at False. CreAceIRRes(False) returns
                ' the same value.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreAceIRResColumn.ColumnName, False)
                Me(Me.dt750_040.CreAceIRResColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.CreAceIRResColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.CreAceIRResColumn.ColumnName)
                Me(Me.dt750_040.CreAceIRResColumn) = obj
            End Set
        End Property
        Public ReadOnly Property CreAceIRRes(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreAceIRResColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreAceIRResColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.CreAceIRResColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR22c2() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR22c2Column)
                ' IR22c2 and IR22c3 are independent columns. No accessor here keeps any relation
                ' between them or with IR23.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR22c2Column.ColumnName, False)
                Me(Me.dt750_040.IR22c2Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR22c2Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR22c2Column.ColumnName)
                Me(Me.dt750_040.IR22c2Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR22c2(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR22c2Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR22c2Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR22c2Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR22c3() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR22c3Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR22c3Column.ColumnName, False)
                Me(Me.dt750_040.IR22c3Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR22c3Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR22c3Column.ColumnName)
                Me(Me.dt750_040.IR22c3Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR22c3(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR22c3Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR22c3Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR22c3Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR23() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR23Column)
                ' Same Long pattern. IR23 and IR23Mod are stored separately, and setting one never
                ' changes the other.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR23Column.ColumnName, False)
                Me(Me.dt750_040.IR23Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR23Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR23Column.ColumnName)
                Me(Me.dt750_040.IR23Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR23(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR23Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR23Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR23Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR23Mod() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR23ModColumn)
                ' This follows the same pattern, with no link to IR23 in this row.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR23ModColumn.ColumnName, False)
                Me(Me.dt750_040.IR23ModColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR23ModColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.IR23ModColumn.ColumnName)
                Me(Me.dt750_040.IR23ModColumn) = obj
            End Set
        End Property
        Public ReadOnly Property IR23Mod(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR23ModColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR23ModColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IR23ModColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR24() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR24Column)
                ' Same Long pattern, with the sign flag fixed at False.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR24Column.ColumnName, False)
                Me(Me.dt750_040.IR24Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR24Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR24Column.ColumnName)
                Me(Me.dt750_040.IR24Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR24(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR24Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR24Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR24Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property DiffZFU() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.DiffZFUColumn)
                ' Same Long pattern. DiffZFU is stored as given, and nothing in this row derives
                ' it from the other columns.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.DiffZFUColumn.ColumnName, False)
                Me(Me.dt750_040.DiffZFUColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.DiffZFUColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.DiffZFUColumn.ColumnName)
                Me(Me.dt750_040.DiffZFUColumn) = obj
            End Set
        End Property
        Public ReadOnly Property DiffZFU(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.DiffZFUColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.DiffZFUColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.DiffZFUColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IAccDovIR() As Decimal
            Get
                ' The advance columns are read through GetFieldDec and typed Decimal, unlike the
                ' Long amounts around them. Changing one to Long would also change which helper
                ' reads it and what SetField receives.
                Dim obj As Object = Me(Me.dt750_040.IAccDovIRColumn)
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IAccDovIRColumn.ColumnName, False)
                Me(Me.dt750_040.IAccDovIRColumn) = obj
                Return dec
            End Get
            Set(ByVal Value As Decimal)
                Dim obj As Object = Me(Me.dt750_040.IAccDovIRColumn)
                ' SetField is handed a Decimal here, so fractional digits in Value reach the
                ' helper rather than being cut off by this property.
                MyBase.SetField(obj, Value, Me.dt750_040.IAccDovIRColumn.ColumnName)
                Me(Me.dt750_040.IAccDovIRColumn) = obj
            End Set
        End Property
        ''' <summary>
        ''' The Decimal overload works like the Long ones. bolNegative reaches GetFieldDec, and the
        ''' read-write form passes False.
        ''' </summary>
        Public ReadOnly Property IAccDovIR(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IAccDovIRColumn)
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IAccDovIRColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IAccDovIRColumn) = obj
                Return dec
            End Get
        End Property

        '-----------------------------------
        Public Property IAccVerIR() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IAccVerIRColumn)
                ' Same Decimal pattern. The IAccDovIR, IAccVerIR, IIAccDovIR and IIAccVerIR
                ' accessors are independent, and none is computed from another.
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IAccVerIRColumn.ColumnName, False)
                Me(Me.dt750_040.IAccVerIRColumn) = obj
                Return dec
            End Get
            Set(ByVal Value As Decimal)
                Dim obj As Object = Me(Me.dt750_040.IAccVerIRColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.IAccVerIRColumn.ColumnName)
                Me(Me.dt750_040.IAccVerIRColumn) = obj
            End Set
        End Property
        Public ReadOnly Property IAccVerIR(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IAccVerIRColumn)
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IAccVerIRColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IAccVerIRColumn) = obj
                Return dec
            End Get
        End Property

        '-----------------------------------
        Public Property IIAccDovIR() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IIAccDovIRColumn)
                ' Same Decimal pattern, with the sign flag fixed at False.
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IIAccDovIRColumn.ColumnName, False)
                Me(Me.dt750_040.IIAccDovIRColumn) = obj
                Return dec
            End Get
            Set(ByVal Value As Decimal)
                Dim obj As Object = Me(Me.dt750_040.IIAccDovIRColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.IIAccDovIRColumn.ColumnName)
                Me(Me.dt750_040.IIAccDovIRColumn) = obj
            End Set
        End Property
        Public ReadOnly Property IIAccDovIR(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IIAccDovIRColumn)
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IIAccDovIRColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IIAccDovIRColumn) = obj
                Return dec
            End Get
        End Property

        '-----------------------------------
        Public Property IIAccVerIR() As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IIAccVerIRColumn)
                ' Same Decimal pattern. Reading it writes obj back like every other getter.
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IIAccVerIRColumn.ColumnName, False)
                Me(Me.dt750_040.IIAccVerIRColumn) = obj
                Return dec
            End Get
            Set(ByVal Value As Decimal)
                Dim obj As Object = Me(Me.dt750_040.IIAccVerIRColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.IIAccVerIRColumn.ColumnName)
                Me(Me.dt750_040.IIAccVerIRColumn) = obj
            End Set
        End Property
        Public ReadOnly Property IIAccVerIR(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim obj As Object = Me(Me.dt750_040.IIAccVerIRColumn)
                Dim dec As Decimal = MyBase.GetFieldDec(obj, Me.dt750_040.IIAccVerIRColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IIAccVerIRColumn) = obj
                Return dec
            End Get
        End Property

        '-----------------------------------
        Public Property CreRivAttiRec() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreRivAttiRecColumn)
                ' CreRivAttiRec returns to the Long pattern, so it is read through GetFieldlong,
                ' not GetFieldDec.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreRivAttiRecColumn.ColumnName, False)
                Me(Me.dt750_040.CreRivAttiRecColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.CreRivAttiRecColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.CreRivAttiRecColumn.ColumnName)
                Me(Me.dt750_040.CreRivAttiRecColumn) = obj
            End Set
        End Property
        Public ReadOnly Property CreRivAttiRec(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.CreRivAttiRecColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.CreRivAttiRecColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.CreRivAttiRecColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR25VersF24() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR25VersF24Column)
                ' Same Long pattern. IR25VersF24 is stored independently of IrapDaVers and IR26.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR25VersF24Column.ColumnName, False)
                Me(Me.dt750_040.IR25VersF24Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR25VersF24Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR25VersF24Column.ColumnName)
                Me(Me.dt750_040.IR25VersF24Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR25VersF24(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR25VersF24Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR25VersF24Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR25VersF24Column) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property CodReg() As String
            Get
                Dim obj As Object = Me(Me.dt750_040.CodRegColumn)
                ' String columns have no bolNegative overload. GetFieldString takes only obj and
                ' the column name.
                Dim str As String = MyBase.GetFieldString(obj, Me.dt750_040.CodRegColumn.ColumnName)
                Me(Me.dt750_040.CodRegColumn) = obj
                Return str
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me(Me.dt750_040.CodRegColumn)
                ' The region code is passed through SetField as given. No length or format rule is
                ' enforced in this row.
                MyBase.SetField(obj, Value, Me.dt750_040.CodRegColumn.ColumnName)
                Me(Me.dt750_040.CodRegColumn) = obj
            End Set
        End Property

        '-----------------------------------
        Public Property DesReg_Irap() As String
            Get
                Dim obj As Object = Me(Me.dt750_040.DesReg_IrapColumn)
                ' DesReg_Irap is independent of CodReg. Setting the code does not fill in the
                ' description, and setting the description does not fill in the code.
                Dim str As String = MyBase.GetFieldString(obj, Me.dt750_040.DesReg_IrapColumn.ColumnName)
                Me(Me.dt750_040.DesReg_IrapColumn) = obj
                Return str
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me(Me.dt750_040.DesReg_IrapColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.DesReg_IrapColumn.ColumnName)
                Me(Me.dt750_040.DesReg_IrapColumn) = obj
            End Set
        End Property

        '-----------------------------------
        Public Property IrapDaVers() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IrapDaVersColumn)
                ' Same Long pattern. IrapDaVers is a stored column and is not computed from the
                ' amounts above it.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IrapDaVersColumn.ColumnName, False)
                Me(Me.dt750_040.IrapDaVersColumn) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IrapDaVersColumn)
                MyBase.SetField(obj, Value, Me.dt750_040.IrapDaVersColumn.ColumnName)
                Me(Me.dt750_040.IrapDaVersColumn) = obj
            End Set
        End Property
        ''' <summary>
        ''' Callers that need the value with the sign option go through this overload. The stored
        ''' value is the same one the read-write property sees.
        ''' </summary>
        Public ReadOnly Property IrapDaVers(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IrapDaVersColumn)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IrapDaVersColumn.ColumnName, bolNegative)
                Me(Me.dt750_040.IrapDaVersColumn) = obj
                Return lng
            End Get
        End Property

        '-----------------------------------
        Public Property IR26() As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR26Column)
                ' Same Long pattern, with the sign flag fixed at False. IR26(False) returns the
                ' same value.
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR26Column.ColumnName, False)
                Me(Me.dt750_040.IR26Column) = obj
                Return lng
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me(Me.dt750_040.IR26Column)
                MyBase.SetField(obj, Value, Me.dt750_040.IR26Column.ColumnName)
                Me(Me.dt750_040.IR26Column) = obj
            End Set
        End Property
        Public ReadOnly Property IR26(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_040.IR26Column)
                Dim lng As Long = MyBase.GetFieldlong(obj, Me.dt750_040.IR26Column.ColumnName, bolNegative)
                Me(Me.dt750_040.IR26Column) = obj
                Return lng
            End Get
        End Property
    End Class

End Class
