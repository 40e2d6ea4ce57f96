Partial Public Class ds750_184
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_184Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' This overload is ReadOnly and passes the caller's flag straight to GetFieldlong, so the
        ''' flag only shapes the value returned. It never changes what is stored in the column.
        ''' </summary>
        Public ReadOnly Property S46c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c5Column), Me.dt750_184.S46c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Each amount comes as a pair of accessors on one column. The parameterless property
        ''' always passes False as the flag. Reading S46c6 is therefore the same call as reading
        ''' S46c6(False), and a value written here is what the flag overload later reads.
        ''' </summary>
        Public Property S46c6() As Long
            Get
                ' The setter takes a Long, so only whole numbers can be assigned through this
                ' property. A fractional amount must be converted by the caller before it is set.
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c6Column), Me.dt750_184.S46c6Column.ColumnName, False)
            End Get
            Set
                ' The cell is found through the column object, and bridator ColumnName is passed
                ' alongside. Both are taken from the same column object, so they stay in step if
                ' the column is renamed in the table.
                Me.SetField(Me.Item(Me.dt750_184.S46c6Column), value, Me.dt750_184.S46c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c6Column), Me.dt750_184.S46c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S46c7() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c7Column), Me.dt750_184.S46c7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S46c7Column), value, Me.dt750_184.S46c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c7Column), Me.dt750_184.S46c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S46c8() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c8Column), Me.dt750_184.S46c8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S46c8Column), value, Me.dt750_184.S46c8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c8Column), Me.dt750_184.S46c8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S46c9() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c9Column), Me.dt750_184.S46c9Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S46c9Column), value, Me.dt750_184.S46c9Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c9Column), Me.dt750_184.S46c9Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S46c10() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c10Column), Me.dt750_184.S46c10Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S46c10Column), value, Me.dt750_184.S46c10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c10Column), Me.dt750_184.S46c10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S46c11() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c11Column), Me.dt750_184.S46c11Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S46c11Column), value, Me.dt750_184.S46c11Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S46c11(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S46c11Column), Me.dt750_184.S46c11Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The text fields have no sign flag and go through GetFieldString. This property does no
        ''' length or format check of bridator own, so any string the caller sets is handed to SetField.
        ''' </summary>
        Public Property S47_Abbonamento() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_AbbonamentoColumn), Me.dt750_184.S47_AbbonamentoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_AbbonamentoColumn), value, Me.dt750_184.S47_AbbonamentoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S47_NumAbb() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_NumAbbColumn), Me.dt750_184.S47_NumAbbColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_NumAbbColumn), value, Me.dt750_184.S47_NumAbbColumn.ColumnName)
            End Set
        End Property
        
        Public Property S47_Com() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_ComColumn), Me.dt750_184.S47_ComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_ComColumn), value, Me.dt750_184.S47_ComColumn.ColumnName)
            End Set
        End Property
        
        Public Property S47_Pro() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_ProColumn), Me.dt750_184.S47_ProColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_ProColumn), value, Me.dt750_184.S47_ProColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This code is also kept as text. Any leading zeros or letters in it pass through this
        ''' property unchanged.
        ''' </summary>
        Public Property S47_CodCom() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_CodComColumn), Me.dt750_184.S47_CodComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_CodComColumn), value, Me.dt750_184.S47_CodComColumn.ColumnName)
            End Set
        End Property
        
        Public Property S47_Frazione() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_FrazioneColumn), Me.dt750_184.S47_FrazioneColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_FrazioneColumn), value, Me.dt750_184.S47_FrazioneColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The postal code is held as String. Leading zeros are not lost to a numeric conversion in
        ''' this property, so "00100" stays five characters rather than becoming 100.
        ''' </summary>
        Public Property S47_Cap() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_CapColumn), Me.dt750_184.S47_CapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_CapColumn), value, Me.dt750_184.S47_CapColumn.ColumnName)
            End Set
        End Property
        
        Public Property S47_Categ() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_CategColumn), Me.dt750_184.S47_CategColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_CategColumn), value, Me.dt750_184.S47_CategColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The verification date is a String, not a Date, and this property does not parse it.
        ''' Callers that compare or sort these values must parse them first, since comparing the raw
        ''' strings orders them as text, not as dates.
        ''' </summary>
        Public Property S47_DataVer() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_184.S47_DataVerColumn), Me.dt750_184.S47_DataVerColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S47_DataVerColumn), value, Me.dt750_184.S47_DataVerColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Each C1 and C2 amount is a separate column with bridator own pair of accessors. Setting one
        ''' never touches the other, so a caller that keeps them related must write both.
        ''' </summary>
        Public Property S48CR_AmmCompC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S48CR_AmmCompC1Column), Me.dt750_184.S48CR_AmmCompC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S48CR_AmmCompC1Column), value, Me.dt750_184.S48CR_AmmCompC1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is the same flag overload as on the other amounts. With False it returns what
        ''' S48CR_AmmCompC1 without arguments returns.
        ''' </summary>
        Public ReadOnly Property S48CR_AmmCompC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S48CR_AmmCompC1Column), Me.dt750_184.S48CR_AmmCompC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S48CR_AmmCompC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S48CR_AmmCompC2Column), Me.dt750_184.S48CR_AmmCompC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S48CR_AmmCompC2Column), value, Me.dt750_184.S48CR_AmmCompC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S48CR_AmmCompC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S48CR_AmmCompC2Column), Me.dt750_184.S48CR_AmmCompC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S49CR_PerditeC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S49CR_PerditeC1Column), Me.dt750_184.S49CR_PerditeC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S49CR_PerditeC1Column), value, Me.dt750_184.S49CR_PerditeC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S49CR_PerditeC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S49CR_PerditeC1Column), Me.dt750_184.S49CR_PerditeC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S49CR_PerditeC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S49CR_PerditeC2Column), Me.dt750_184.S49CR_PerditeC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S49CR_PerditeC2Column), value, Me.dt750_184.S49CR_PerditeC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S49CR_PerditeC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S49CR_PerditeC2Column), Me.dt750_184.S49CR_PerditeC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This follows the same pair pattern. The getter and the flag overload read the same
        ''' column and differ only in the flag given to GetFieldlong.
        ''' </summary>
        Public Property S50CR_DifferC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S50CR_DifferC2Column), Me.dt750_184.S50CR_DifferC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S50CR_DifferC2Column), value, Me.dt750_184.S50CR_DifferC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S50CR_DifferC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S50CR_DifferC2Column), Me.dt750_184.S50CR_DifferC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S51CR_SvalC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S51CR_SvalC1Column), Me.dt750_184.S51CR_SvalC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S51CR_SvalC1Column), value, Me.dt750_184.S51CR_SvalC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S51CR_SvalC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S51CR_SvalC1Column), Me.dt750_184.S51CR_SvalC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S51CR_SvalC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S51CR_SvalC2Column), Me.dt750_184.S51CR_SvalC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S51CR_SvalC2Column), value, Me.dt750_184.S51CR_SvalC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S51CR_SvalC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S51CR_SvalC2Column), Me.dt750_184.S51CR_SvalC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S52CR_RisFinC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S52CR_RisFinC1Column), Me.dt750_184.S52CR_RisFinC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S52CR_RisFinC1Column), value, Me.dt750_184.S52CR_RisFinC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S52CR_RisFinC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S52CR_RisFinC1Column), Me.dt750_184.S52CR_RisFinC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S52CR_RisFinC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S52CR_RisFinC2Column), Me.dt750_184.S52CR_RisFinC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S52CR_RisFinC2Column), value, Me.dt750_184.S52CR_RisFinC2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S52CR_RisFinC2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S52CR_RisFinC2Column), Me.dt750_184.S52CR_RisFinC2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S53CR_ValoreC1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S53CR_ValoreC1Column), Me.dt750_184.S53CR_ValoreC1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S53CR_ValoreC1Column), value, Me.dt750_184.S53CR_ValoreC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S53CR_ValoreC1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S53CR_ValoreC1Column), Me.dt750_184.S53CR_ValoreC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Reads through this property always pass False as the sign flag to GetFieldlong.
        ''' </summary>
        Public Property S53CR_ValoreC2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S53CR_ValoreC2Column), Me.dt750_184.S53CR_ValoreC2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S53CR_ValoreC2Column), value, Me.dt750_184.S53CR_ValoreC2Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
