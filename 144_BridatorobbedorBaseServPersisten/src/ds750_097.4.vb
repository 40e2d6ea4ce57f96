Partial Public Class ds750_097
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_097Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Short holds -32768 to 32767. Under Option Strict, a wider value must be narrowed
        ''' explicitly by the caller. With VB's default overflow checking, narrowing throws
        ''' OverflowException when the value does not fit, for example CShort(40000).
        ''' </summary>
        Public Property CalCreC7III() As Short
            Get
                ' Unlike the Long amounts, this column has no overload taking the negative option,
                ' so bridator reads always use GetFieldShort's single behaviour.
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_097.CalCreC7IIIColumn), Me.dt750_097.CalCreC7IIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Item(column) is evaluated before SetField runs, so the current cell value is
                ' read first and handed over together with the new one and the column name.
                MyBase.SetField(MyBase.Item(Me.dt750_097.CalCreC7IIIColumn), Value, Me.dt750_097.CalCreC7IIIColumn.ColumnName)
            End Set
        End Property

        Public Property NoTrasfF24C7() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.NoTrasfF24C7Column), Me.dt750_097.NoTrasfF24C7Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.NoTrasfF24C7Column), Value, Me.dt750_097.NoTrasfF24C7Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This column is exposed as String, like the other Anno and period columns in this row.
        ''' Ordering or arithmetic on these needs parsing first, because String comparison goes
        ''' character by character: "10" sorts before "9".
        ''' </summary>
        Public Property AnnoInvA9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoInvA9Column), Me.dt750_097.AnnoInvA9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoInvA9Column), Value, Me.dt750_097.AnnoInvA9Column.ColumnName)
            End Set
        End Property

        Public Property NoTrasfF24A9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.NoTrasfF24A9Column), Me.dt750_097.NoTrasfF24A9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.NoTrasfF24A9Column), Value, Me.dt750_097.NoTrasfF24A9Column.ColumnName)
            End Set
        End Property

        Public Property RettCredito() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.RettCreditoColumn), Me.dt750_097.RettCreditoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.RettCreditoColumn), Value, Me.dt750_097.RettCreditoColumn.ColumnName)
            End Set
        End Property

        Public Property AnnoSosSpe() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoSosSpeColumn), Me.dt750_097.AnnoSosSpeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoSosSpeColumn), Value, Me.dt750_097.AnnoSosSpeColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each Long amount in this row follows the same pattern: a read-write property plus a
        ''' read-only overload that forwards bolNegative unchanged. A new amount column needs both,
        ''' or callers that pass the flag will not compile.
        ''' </summary>
        Public Property TrasfF24_7() As Long
            Get
                ' The parameterless getter always passes False for the negative option. Callers
                ' who need the other behaviour must use the overload that takes bolNegative.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TrasfF24_7Column), Me.dt750_097.TrasfF24_7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Writes store Value as given. The negative option exists only on reads, so there
                ' is no write overload taking it. Writes for every amount in this row go through
                ' the parameterless property.
                MyBase.SetField(MyBase.Item(Me.dt750_097.TrasfF24_7Column), Value, Me.dt750_097.TrasfF24_7Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB overloads this property on bridator parameter list. TrasfF24_7 with no argument is the
        ''' read-write form, and TrasfF24_7(flag) is this read-only form. Passing False here gives
        ''' the same result as the parameterless getter, because that getter passes False itself.
        ''' </summary>
        Public ReadOnly Property TrasfF24_7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TrasfF24_7Column), Me.dt750_097.TrasfF24_7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TrasfF24_8() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TrasfF24_8Column), Me.dt750_097.TrasfF24_8Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.TrasfF24_8Column), Value, Me.dt750_097.TrasfF24_8Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TrasfF24_8(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TrasfF24_8Column), Me.dt750_097.TrasfF24_8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoInv62() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoInv62Column), Me.dt750_097.AnnoInv62Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoInv62Column), Value, Me.dt750_097.AnnoInv62Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRicCreImpE9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoRicCreImpE9Column), Me.dt750_097.AnnoRicCreImpE9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoRicCreImpE9Column), Value, Me.dt750_097.AnnoRicCreImpE9Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRifCreD8() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoRifCreD8Column), Me.dt750_097.AnnoRifCreD8Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoRifCreD8Column), Value, Me.dt750_097.AnnoRifCreD8Column.ColumnName)
            End Set
        End Property

        Public Property CredCedIntBancD() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancDColumn), Me.dt750_097.CredCedIntBancDColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredCedIntBancDColumn), Value, Me.dt750_097.CredCedIntBancDColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A read with bolNegative set to False matches CredCedIntBancD with no argument. Keep the
        ''' two getters on the same column, or the flagged and unflagged reads will disagree.
        ''' </summary>
        Public ReadOnly Property CredCedIntBancD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancDColumn), Me.dt750_097.CredCedIntBancDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property U12DiCuiArt1D3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.U12DiCuiArt1D3Column), Me.dt750_097.U12DiCuiArt1D3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.U12DiCuiArt1D3Column), Value, Me.dt750_097.U12DiCuiArt1D3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property U12DiCuiArt1D3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.U12DiCuiArt1D3Column), Me.dt750_097.U12DiCuiArt1D3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CredCedIntBancD3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancD3Column), Me.dt750_097.CredCedIntBancD3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredCedIntBancD3Column), Value, Me.dt750_097.CredCedIntBancD3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredCedIntBancD3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancD3Column), Me.dt750_097.CredCedIntBancD3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoRifCreD3() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoRifCreD3Column), Me.dt750_097.AnnoRifCreD3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoRifCreD3Column), Value, Me.dt750_097.AnnoRifCreD3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This total and CredAnnCorr1 to CredAnnCorr3 each have their own column and their own
        ''' setter. Nothing in these accessors recomputes one from the others, so a caller that
        ''' changes a part must write the total itself if the two are meant to agree.
        ''' </summary>
        Public Property TotCreCorrDiCui() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TotCreCorrDiCuiColumn), Me.dt750_097.TotCreCorrDiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.TotCreCorrDiCuiColumn), Value, Me.dt750_097.TotCreCorrDiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreCorrDiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.TotCreCorrDiCuiColumn), Me.dt750_097.TotCreCorrDiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CredAnnCorr1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr1Column), Me.dt750_097.CredAnnCorr1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredAnnCorr1Column), Value, Me.dt750_097.CredAnnCorr1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredAnnCorr1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr1Column), Me.dt750_097.CredAnnCorr1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CredAnnCorr2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr2Column), Me.dt750_097.CredAnnCorr2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredAnnCorr2Column), Value, Me.dt750_097.CredAnnCorr2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredAnnCorr2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr2Column), Me.dt750_097.CredAnnCorr2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CredAnnCorr3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr3Column), Me.dt750_097.CredAnnCorr3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredAnnCorr3Column), Value, Me.dt750_097.CredAnnCorr3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredAnnCorr3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredAnnCorr3Column), Me.dt750_097.CredAnnCorr3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoErogLib() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoErogLibColumn), Me.dt750_097.AnnoErogLibColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoErogLibColumn), Value, Me.dt750_097.AnnoErogLibColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This column is exposed as String, so an empty or padded value passes through the
        ''' property unchanged. Any check on bridator format has to be done by the caller.
        ''' </summary>
        Public Property PerIniUtCred() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.PerIniUtCredColumn), Me.dt750_097.PerIniUtCredColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.PerIniUtCredColumn), Value, Me.dt750_097.PerIniUtCredColumn.ColumnName)
            End Set
        End Property

        Public Property AnnoConcE4() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoConcE4Column), Me.dt750_097.AnnoConcE4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoConcE4Column), Value, Me.dt750_097.AnnoConcE4Column.ColumnName)
            End Set
        End Property

        Public Property AnnoCredG1() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoCredG1Column), Me.dt750_097.AnnoCredG1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoCredG1Column), Value, Me.dt750_097.AnnoCredG1Column.ColumnName)
            End Set
        End Property

        Public Property PeriodoUtCreF9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.PeriodoUtCreF9Column), Me.dt750_097.PeriodoUtCreF9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.PeriodoUtCreF9Column), Value, Me.dt750_097.PeriodoUtCreF9Column.ColumnName)
            End Set
        End Property

        Public Property AnnoSostF9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoSostF9Column), Me.dt750_097.AnnoSostF9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoSostF9Column), Value, Me.dt750_097.AnnoSostF9Column.ColumnName)
            End Set
        End Property

        Public Property AnnoRicCreF1() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoRicCreF1Column), Me.dt750_097.AnnoRicCreF1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoRicCreF1Column), Value, Me.dt750_097.AnnoRicCreF1Column.ColumnName)
            End Set
        End Property

        Public Property AnnoSostCosti() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoSostCostiColumn), Me.dt750_097.AnnoSostCostiColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoSostCostiColumn), Value, Me.dt750_097.AnnoSostCostiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CredCedIntBancD, CredCedIntBancD2 and CredCedIntBancD3 are separate columns with the
        ''' same read and write behaviour. Pick the property by bridator exact name, since nothing here
        ''' maps one to another.
        ''' </summary>
        Public Property CredCedIntBancD2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancD2Column), Me.dt750_097.CredCedIntBancD2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_097.CredCedIntBancD2Column), Value, Me.dt750_097.CredCedIntBancD2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CredCedIntBancD2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_097.CredCedIntBancD2Column), Me.dt750_097.CredCedIntBancD2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoSostSpesaB9() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_097.AnnoSostSpesaB9Column), Me.dt750_097.AnnoSostSpesaB9Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_097.AnnoSostSpesaB9Column), Value, Me.dt750_097.AnnoSostSpesaB9Column.ColumnName)
            End Set
        End Property

    End Class

End Class
