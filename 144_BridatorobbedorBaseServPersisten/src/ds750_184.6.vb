Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S35ValIni As Long
            Get
                ' The column is named three times in each accessor (the indexer, the ColumnName
                ' argument, and the matching bolNegative overload), and all three must point at
                ' the same column when one is edited. The parameterless read always passes False,
                ' so it returns the same as S35ValIni(False).
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35ValIniColumn), Me.dt750_184.S35ValIniColumn.ColumnName, False)
            End Get
            Set
                ' The first argument is the value the row holds before this write, read through
                ' the same column. SetField therefore receives the old value, the new value and
                ' the column name together.
                MyBase.SetField(Me(Me.dt750_184.S35ValIniColumn), value, Me.dt750_184.S35ValIniColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S35ValIni(ByVal bolNegative As Boolean) As Long
            Get
                ' Reads the same column as the read/write property, and only the flag differs.
                ' Visual Basic resolves S35ValIni with no argument to the read/write property and
                ' S35ValIni(x) to this one. This overload has no setter, so writes always go
                ' through the parameterless form.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35ValIniColumn), Me.dt750_184.S35ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S35Incr As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35IncrColumn), Me.dt750_184.S35IncrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S35IncrColumn), value, Me.dt750_184.S35IncrColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S35Incr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35IncrColumn), Me.dt750_184.S35IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S35Decr As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35DecrColumn), Me.dt750_184.S35DecrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S35DecrColumn), value, Me.dt750_184.S35DecrColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S35Decr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35DecrColumn), Me.dt750_184.S35DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S35ValFin As Long
            Get
                ' Each amount is stored and read on bridator own, and these accessors never compute
                ' S35ValFin from S35ValIni, S35Incr and S35Decr. Keeping opening, increases,
                ' decreases and closing consistent is left to whoever sets them.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35ValFinColumn), Me.dt750_184.S35ValFinColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S35ValFinColumn), value, Me.dt750_184.S35ValFinColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S35ValFin(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S35ValFinColumn), Me.dt750_184.S35ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S36VoceBilancio As String
            Get
                ' Text columns are read through GetFieldString, which takes no sign flag, so
                ' string fields such as this one have no bolNegative overload.
                Return MyBase.GetFieldString(Me(Me.dt750_184.S36VoceBilancioColumn), Me.dt750_184.S36VoceBilancioColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S36VoceBilancioColumn), value, Me.dt750_184.S36VoceBilancioColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S36ValIni As Long
            Get
                ' The S36 amounts have the same shape as the S35 group but use their own columns.
                ' A property copied from the S35 group must have every S35 column reference
                ' changed, or it will silently read and write the other group.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36ValIniColumn), Me.dt750_184.S36ValIniColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S36ValIniColumn), value, Me.dt750_184.S36ValIniColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S36ValIni(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36ValIniColumn), Me.dt750_184.S36ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S36Incr As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36IncrColumn), Me.dt750_184.S36IncrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S36IncrColumn), value, Me.dt750_184.S36IncrColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S36Incr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36IncrColumn), Me.dt750_184.S36IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S36Decr As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36DecrColumn), Me.dt750_184.S36DecrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S36DecrColumn), value, Me.dt750_184.S36DecrColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S36Decr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36DecrColumn), Me.dt750_184.S36DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S36ValFin As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36ValFinColumn), Me.dt750_184.S36ValFinColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S36ValFinColumn), value, Me.dt750_184.S36ValFinColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S36ValFin(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S36ValFinColumn), Me.dt750_184.S36ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S40 As Short
            Get
                ' S40 is read as Short through GetFieldShort and has neither a sign flag nor an
                ' overload. The Short passed to the setter reaches SetField without conversion to
                ' Long.
                Return MyBase.GetFieldShort(Me(Me.dt750_184.S40Column), Me.dt750_184.S40Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S40Column), value, Me.dt750_184.S40Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S41CodFis As String
            Get
                ' The fiscal code is kept as a string, so any leading zeros or letters in it
                ' survive a round trip through this property.
                Return MyBase.GetFieldString(Me(Me.dt750_184.S41CodFisColumn), Me.dt750_184.S41CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S41CodFisColumn), value, Me.dt750_184.S41CodFisColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S41Ritenute As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S41RitenuteColumn), Me.dt750_184.S41RitenuteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S41RitenuteColumn), value, Me.dt750_184.S41RitenuteColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S41Ritenute(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S41RitenuteColumn), Me.dt750_184.S41RitenuteColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c1TipoContrA As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S42_c1TipoContrAColumn), Me.dt750_184.S42_c1TipoContrAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c1TipoContrAColumn), value, Me.dt750_184.S42_c1TipoContrAColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c2TipoContrB As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S42_c2TipoContrBColumn), Me.dt750_184.S42_c2TipoContrBColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c2TipoContrBColumn), value, Me.dt750_184.S42_c2TipoContrBColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c3TipoContrC As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S42_c3TipoContrCColumn), Me.dt750_184.S42_c3TipoContrCColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c3TipoContrCColumn), value, Me.dt750_184.S42_c3TipoContrCColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c4PossDoc As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S42_c4PossDocColumn), Me.dt750_184.S42_c4PossDocColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c4PossDocColumn), value, Me.dt750_184.S42_c4PossDocColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c5CompPos As Long
            Get
                ' The parameterless read passes False here just as it does for S42_c6CompNeg. The
                ' column name alone does not change how the flag is set, and only callers of the
                ' overload choose it.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S42_c5CompPosColumn), Me.dt750_184.S42_c5CompPosColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c5CompPosColumn), value, Me.dt750_184.S42_c5CompPosColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S42_c5CompPos(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S42_c5CompPosColumn), Me.dt750_184.S42_c5CompPosColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S42_c6CompNeg As Long
            Get
                ' Although this column holds the negative component, bridator plain getter still passes
                ' False. Any sign handling for it depends on the caller using S42_c6CompNeg(True).
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S42_c6CompNegColumn), Me.dt750_184.S42_c6CompNegColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S42_c6CompNegColumn), value, Me.dt750_184.S42_c6CompNegColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S42_c6CompNeg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S42_c6CompNegColumn), Me.dt750_184.S42_c6CompNegColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S43_CodFis As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S43_CodFisColumn), Me.dt750_184.S43_CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S43_CodFisColumn), value, Me.dt750_184.S43_CodFisColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S43_FisEst As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S43_FisEstColumn), Me.dt750_184.S43_FisEstColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S43_FisEstColumn), value, Me.dt750_184.S43_FisEstColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S43_Denom1 As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S43_Denom1Column), Me.dt750_184.S43_Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S43_Denom1Column), value, Me.dt750_184.S43_Denom1Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S43_CodRapp As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_184.S43_CodRappColumn), Me.dt750_184.S43_CodRappColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S43_CodRappColumn), value, Me.dt750_184.S43_CodRappColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S44DedAceSpettante As Long
            Get
                ' Each S44 deduction amount has bridator own column and bridator own pair of accessors.
                ' Nothing here ties them together, so totals across them must be worked out by the
                ' caller.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceSpettanteColumn), Me.dt750_184.S44DedAceSpettanteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S44DedAceSpettanteColumn), value, Me.dt750_184.S44DedAceSpettanteColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S44DedAceSpettante(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceSpettanteColumn), Me.dt750_184.S44DedAceSpettanteColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S44DedAceResPrecDich As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceResPrecDichColumn), Me.dt750_184.S44DedAceResPrecDichColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S44DedAceResPrecDichColumn), value, Me.dt750_184.S44DedAceResPrecDichColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S44DedAceResPrecDich(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceResPrecDichColumn), Me.dt750_184.S44DedAceResPrecDichColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S44DedAceRicevuto As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceRicevutoColumn), Me.dt750_184.S44DedAceRicevutoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S44DedAceRicevutoColumn), value, Me.dt750_184.S44DedAceRicevutoColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S44DedAceRicevuto(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceRicevutoColumn), Me.dt750_184.S44DedAceRicevutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S44DedAceCompensato As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceCompensatoColumn), Me.dt750_184.S44DedAceCompensatoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S44DedAceCompensatoColumn), value, Me.dt750_184.S44DedAceCompensatoColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public ReadOnly Property S44DedAceCompensato(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceCompensatoColumn), Me.dt750_184.S44DedAceCompensatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents strongly named column access
        '''</summary> 
        Public Property S44DedAceAttribuito As Long
            Get
                ' Unlike the other Long amounts in this row, S44DedAceAttribuito has no overload
                ' taking bolNegative. Reading it through this property always passes False.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S44DedAceAttribuitoColumn), Me.dt750_184.S44DedAceAttribuitoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_184.S44DedAceAttribuitoColumn), value, Me.dt750_184.S44DedAceAttribuitoColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
