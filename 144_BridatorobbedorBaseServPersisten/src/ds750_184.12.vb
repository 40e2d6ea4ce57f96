Imports System
Imports System.Data
Imports System.ComponentModel
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_184
    Inherits DataSetBase
    Partial Public Class _750_184Row
        Inherits DataRowBase

        ''' <summary>
        ''' String columns are read through GetFieldString and written through SetField. Both
        ''' receive the row's value for the column and the column's name. Setters pass Value
        ''' unchanged, so any conversion or validation belongs to the base helpers.
        ''' </summary>
        Public Property S132CodFis() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S132CodFisColumn), dt750_184.S132CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S132CodFisColumn), Value, dt750_184.S132CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property S133CodZFU() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S133CodZFUColumn), dt750_184.S133CodZFUColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S133CodZFUColumn), Value, dt750_184.S133CodZFUColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' S133PerImp and S133Dip are typed Short, so they hold only -32768 to 32767. A caller
        ''' holding an Integer must narrow it first, and CShort throws an OverflowException above
        ''' 32767, for example with 40000.
        ''' </summary>
        Public Property S133PerImp() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S133PerImpColumn), dt750_184.S133PerImpColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S133PerImpColumn), Value, dt750_184.S133PerImpColumn.ColumnName)
            End Set
        End Property
        Public Property S133Dip() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_184.S133DipColumn), dt750_184.S133DipColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(dt750_184.S133DipColumn), Value, dt750_184.S133DipColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Each Long amount has two forms. This read-write form always passes False as the
        ''' negative-handling flag. The ReadOnly overload that follows passes the caller's flag for
        ''' the same column, so S133ReddZFU and S133ReddZFU(False) return the same result.
        ''' </summary>
        Public Property S133ReddZFU() As Long
            Get
                ' The literal False here must stay in step with the default the overloads are
                ' expected to mirror. Changing it alters every caller that uses the parameterless
                ' form.
                Return Me.GetFieldlong(Me(dt750_184.S133ReddZFUColumn), dt750_184.S133ReddZFUColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The flag applies only when reading. Writes store Value as given, so a negative
                ' amount is kept as negative regardless of how later reads handle it.
                Me.SetField(Me(dt750_184.S133ReddZFUColumn), Value, dt750_184.S133ReddZFUColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload is ReadOnly because it exists only to choose the negative handling.
        ''' Assignments must use the parameterless property, since Visual Basic resolves the setter
        ''' by the argument list.
        ''' </summary>
        Public ReadOnly Property S133ReddZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S133ReddZFUColumn), dt750_184.S133ReddZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S133ReddFruito() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S133ReddFruitoColumn), dt750_184.S133ReddFruitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S133ReddFruitoColumn), Value, dt750_184.S133ReddFruitoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S133ReddFruito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S133ReddFruitoColumn), dt750_184.S133ReddFruitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S133CodFis is a separate column from S132CodFis above. The two have matching shapes, so
        ''' check the column name when copying one block to make another.
        ''' </summary>
        Public Property S133CodFis() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S133CodFisColumn), dt750_184.S133CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S133CodFisColumn), Value, dt750_184.S133CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property S134ReddEsRF_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRF_ZColumn), dt750_184.S134ReddEsRF_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134ReddEsRF_ZColumn), Value, dt750_184.S134ReddEsRF_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134ReddEsRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRF_ZColumn), dt750_184.S134ReddEsRF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134ReddEsRG_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRG_ZColumn), dt750_184.S134ReddEsRG_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134ReddEsRG_ZColumn), Value, dt750_184.S134ReddEsRG_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134ReddEsRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRG_ZColumn), dt750_184.S134ReddEsRG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134ReddEsRH_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRH_ZColumn), dt750_184.S134ReddEsRH_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134ReddEsRH_ZColumn), Value, dt750_184.S134ReddEsRH_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134ReddEsRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRH_ZColumn), dt750_184.S134ReddEsRH_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134ReddEsRE_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRE_ZColumn), dt750_184.S134ReddEsRE_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134ReddEsRE_ZColumn), Value, dt750_184.S134ReddEsRE_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134ReddEsRE_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134ReddEsRE_ZColumn), dt750_184.S134ReddEsRE_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134PerdRF_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRF_ZColumn), dt750_184.S134PerdRF_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134PerdRF_ZColumn), Value, dt750_184.S134PerdRF_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134PerdRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRF_ZColumn), dt750_184.S134PerdRF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134PerdRG_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRG_ZColumn), dt750_184.S134PerdRG_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134PerdRG_ZColumn), Value, dt750_184.S134PerdRG_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134PerdRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRG_ZColumn), dt750_184.S134PerdRG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S134PerdRH_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRH_ZColumn), dt750_184.S134PerdRH_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134PerdRH_ZColumn), Value, dt750_184.S134PerdRH_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134PerdRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRH_ZColumn), dt750_184.S134PerdRH_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Unlike bridator RF, RG and RH siblings, this loss column has no _Z suffix. Code that builds
        ''' member or column names from a pattern would not find S134PerdRE_Z.
        ''' </summary>
        Public Property S134PerdRE() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdREColumn), dt750_184.S134PerdREColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134PerdREColumn), Value, dt750_184.S134PerdREColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134PerdRE(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdREColumn), dt750_184.S134PerdREColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' S134PerdRHDiCuiIll_Z has bridator own column, separate from S134PerdRH_Z. Writing one does
        ''' not change the other, so any relation between the two amounts must be kept by the
        ''' callers.
        ''' </summary>
        Public Property S134PerdRHDiCuiIll_Z() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRHDiCuiIll_ZColumn), dt750_184.S134PerdRHDiCuiIll_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_184.S134PerdRHDiCuiIll_ZColumn), Value, dt750_184.S134PerdRHDiCuiIll_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S134PerdRHDiCuiIll_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_184.S134PerdRHDiCuiIll_ZColumn), dt750_184.S134PerdRHDiCuiIll_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The S135 entity fields A to E and contract fields A and B are stored as strings. Numeric
        ''' or coded content is not converted here, so callers compare and format it as text.
        ''' </summary>
        Public Property S135_Ent_A() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Ent_AColumn), dt750_184.S135_Ent_AColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Ent_AColumn), Value, dt750_184.S135_Ent_AColumn.ColumnName)
            End Set
        End Property
        Public Property S135_Ent_B() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Ent_BColumn), dt750_184.S135_Ent_BColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Ent_BColumn), Value, dt750_184.S135_Ent_BColumn.ColumnName)
            End Set
        End Property
        Public Property S135_Ent_C() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Ent_CColumn), dt750_184.S135_Ent_CColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Ent_CColumn), Value, dt750_184.S135_Ent_CColumn.ColumnName)
            End Set
        End Property
        Public Property S135_Ent_D() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Ent_DColumn), dt750_184.S135_Ent_DColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Ent_DColumn), Value, dt750_184.S135_Ent_DColumn.ColumnName)
            End Set
        End Property
        Public Property S135_Ent_E() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Ent_EColumn), dt750_184.S135_Ent_EColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Ent_EColumn), Value, dt750_184.S135_Ent_EColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The contract fields follow the same pattern as the entity fields. Each one uses only bridator
        ''' own column, so filling one letter leaves the others untouched.
        ''' </summary>
        Public Property S135_Cont_A() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Cont_AColumn), dt750_184.S135_Cont_AColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Cont_AColumn), Value, dt750_184.S135_Cont_AColumn.ColumnName)
            End Set
        End Property
        Public Property S135_Cont_B() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_Cont_BColumn), dt750_184.S135_Cont_BColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_Cont_BColumn), Value, dt750_184.S135_Cont_BColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' S135_c1, S135_c2 and S135_c4 are plain string columns. Their names are used as they
        ''' stand in the table, so renaming a property does not rename the column it reads.
        ''' </summary>
        Public Property S135_c1() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c1Column), dt750_184.S135_c1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c1Column), Value, dt750_184.S135_c1Column.ColumnName)
            End Set
        End Property
        Public Property S135_c2() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c2Column), dt750_184.S135_c2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c2Column), Value, dt750_184.S135_c2Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The three S135_c3 fields, ComLeg, ProLeg and IndLeg, are independent string columns that
        ''' share the c3 prefix. Setting one of them never clears or fills the other two.
        ''' </summary>
        Public Property S135_c3_ComLeg() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c3_ComLegColumn), dt750_184.S135_c3_ComLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c3_ComLegColumn), Value, dt750_184.S135_c3_ComLegColumn.ColumnName)
            End Set
        End Property
        Public Property S135_c3_ProLeg() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c3_ProLegColumn), dt750_184.S135_c3_ProLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c3_ProLegColumn), Value, dt750_184.S135_c3_ProLegColumn.ColumnName)
            End Set
        End Property
        Public Property S135_c3_IndLeg() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c3_IndLegColumn), dt750_184.S135_c3_IndLegColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c3_IndLegColumn), Value, dt750_184.S135_c3_IndLegColumn.ColumnName)
            End Set
        End Property
        Public Property S135_c4() As String
            Get
                Return Me.GetFieldString(Me(dt750_184.S135_c4Column), dt750_184.S135_c4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_184.S135_c4Column), Value, dt750_184.S135_c4Column.ColumnName)
            End Set
        End Property
    End Class
End Class
