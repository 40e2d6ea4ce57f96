Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_034
    Inherits DataSetBase


    Partial Public Class _750_034Row
        Inherits DataRowBase

        '***-----------------------------------------
        Public Overloads Property ImpSostQ25c4() As Decimal
            Get
                With dt750_034.ImpSostQ25c4Column
                    ' The plain getter always passes False for the sign flag, so it returns the
                    ' same as ImpSostQ25c4(False). The column object picks the cell through the
                    ' DataRow indexer, and bridator ColumnName is passed to the base helper separately,
                    ' so both arguments must name the same column.
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ25c4Column), dt750_034.ImpSostQ25c4Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ25c4Column
                    ' Writes have no sign option. The value goes to the base helper as given,
                    ' together with the cell's current content and the column name. Any sign
                    ' handling happens only when reading through the overload below.
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ25c4Column), value, dt750_034.ImpSostQ25c4Column.ColumnName)
                End With
            End Set
        End Property
        ''' <summary>
        ''' Read-only companion on the same cell. Only the sign flag differs from the plain getter,
        ''' and it is passed through unchanged. Writes always go through the parameterless form,
        ''' since this overload has no setter.
        ''' </summary>
        Public Overloads ReadOnly Property ImpSostQ25c4(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ25c4Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ25c4Column), dt750_034.ImpSostQ25c4Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSostQ25c6() As Decimal
            Get
                With dt750_034.ImpSostQ25c6Column
                    ' Each field repeats the ImpSostQ25c4 pattern. When a pair is copied, the
                    ' column must be changed in every indexer and every ColumnName of all three
                    ' accessors. Otherwise the getter and setter reach different cells with no
                    ' error.
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ25c6Column), dt750_034.ImpSostQ25c6Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ25c6Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ25c6Column), value, dt750_034.ImpSostQ25c6Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSostQ25c6(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ25c6Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ25c6Column), dt750_034.ImpSostQ25c6Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSostQ28() As Decimal
            Get
                With dt750_034.ImpSostQ28Column
                    ' The public property name and the stored column are independent. Renaming a
                    ' property does not rename the column, and the name given to the base helper
                    ' is always the table's ColumnName.
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ28Column), dt750_034.ImpSostQ28Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ28Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ28Column), value, dt750_034.ImpSostQ28Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSostQ28(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ28Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ28Column), dt750_034.ImpSostQ28Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSostQ69_1() As Decimal
            Get
                With dt750_034.ImpSostQ69_1Column
                    ' The underscore is part of both the property and the column member name. A
                    ' misspelled column member fails at compile time, but choosing another
                    ' existing column compiles and runs.
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ69_1Column), dt750_034.ImpSostQ69_1Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ69_1Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ69_1Column), value, dt750_034.ImpSostQ69_1Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSostQ69_1(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ69_1Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ69_1Column), dt750_034.ImpSostQ69_1Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSosNoleggio() As Decimal
            Get
                With dt750_034.ImpSosNoleggioColumn
                    Return Me.GetFieldDec(Me(dt750_034.ImpSosNoleggioColumn), dt750_034.ImpSosNoleggioColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSosNoleggioColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSosNoleggioColumn), value, dt750_034.ImpSosNoleggioColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSosNoleggio(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSosNoleggioColumn
                    Return Me.GetFieldDec(Me(dt750_034.ImpSosNoleggioColumn), dt750_034.ImpSosNoleggioColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSostQ97() As Decimal
            Get
                With dt750_034.ImpSostQ97Column
                    ' ImpSostQ97 and ImpSostQ98 differ by one digit and share type and pattern. If
                    ' their columns are swapped in a getter or setter, nothing catches it at
                    ' compile time or at run time.
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ97Column), dt750_034.ImpSostQ97Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ97Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ97Column), value, dt750_034.ImpSostQ97Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSostQ97(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ97Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ97Column), dt750_034.ImpSostQ97Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSostQ98() As Decimal
            Get
                With dt750_034.ImpSostQ98Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ98Column), dt750_034.ImpSostQ98Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSostQ98Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSostQ98Column), value, dt750_034.ImpSostQ98Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSostQ98(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSostQ98Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSostQ98Column), dt750_034.ImpSostQ98Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Property DataScad() As String
            Get
                With dt750_034.DataScadColumn
                    ' DataScad is held as a String, not a date. It is read with GetFieldString,
                    ' which takes no sign flag, and it has a single form, so it is not declared
                    ' Overloads. Callers must parse and format it themselves.
                    Return Me.GetFieldString(Me(dt750_034.DataScadColumn), dt750_034.DataScadColumn.ColumnName)
                End With
            End Get
            Set(value As String)
                With dt750_034.DataScadColumn
                    ' This accessor does no date check of bridator own, and the String goes to the base
                    ' helper as passed. Code that reads DataScad should not assume a fixed format
                    ' from this setter alone.
                    Me.SetField(Of String)(Me(dt750_034.DataScadColumn), value, dt750_034.DataScadColumn.ColumnName)
                End With
            End Set
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpAdegEsIni_Giu() As Decimal
            Get
                With dt750_034.ImpAdegEsIni_GiuColumn
                    ' Same Decimal pattern as the fields above. The sign flag is the only thing
                    ' that separates the two getters, so code comparing this amount with others
                    ' should read them all with the same flag.
                    Return Me.GetFieldDec(Me(dt750_034.ImpAdegEsIni_GiuColumn), dt750_034.ImpAdegEsIni_GiuColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpAdegEsIni_GiuColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpAdegEsIni_GiuColumn), value, dt750_034.ImpAdegEsIni_GiuColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpAdegEsIni_Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpAdegEsIni_GiuColumn
                    Return Me.GetFieldDec(Me(dt750_034.ImpAdegEsIni_GiuColumn), dt750_034.ImpAdegEsIni_GiuColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostT10() As Decimal
            Get
                With dt750_034.SalSostT10Column
                    ' The SalSost fields use the same three-accessor layout. Reading through
                    ' either getter does not go through the setter, so only an explicit assignment
                    ' changes what is stored.
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT10Column), dt750_034.SalSostT10Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostT10Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostT10Column), value, dt750_034.SalSostT10Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostT10Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT10Column), dt750_034.SalSostT10Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostT29() As Decimal
            Get
                With dt750_034.SalSostT29Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT29Column), dt750_034.SalSostT29Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostT29Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostT29Column), value, dt750_034.SalSostT29Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostT29Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT29Column), dt750_034.SalSostT29Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostT39() As Decimal
            Get
                With dt750_034.SalSostT39Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT39Column), dt750_034.SalSostT39Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostT39Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostT39Column), value, dt750_034.SalSostT39Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostT39(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostT39Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT39Column), dt750_034.SalSostT39Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostT105T106_II() As Decimal
            Get
                With dt750_034.SalSostT105T106_IIColumn
                    ' Like every field here, this maps to exactly one column. The getter, the
                    ' setter and the read-only overload all use SalSostT105T106_IIColumn.
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT105T106_IIColumn), dt750_034.SalSostT105T106_IIColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostT105T106_IIColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostT105T106_IIColumn), value, dt750_034.SalSostT105T106_IIColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostT105T106_II(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostT105T106_IIColumn
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT105T106_IIColumn), dt750_034.SalSostT105T106_IIColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostT107T108() As Decimal
            Get
                With dt750_034.SalSostT107T108Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT107T108Column), dt750_034.SalSostT107T108Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostT107T108Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostT107T108Column), value, dt750_034.SalSostT107T108Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostT107T108(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostT107T108Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostT107T108Column), dt750_034.SalSostT107T108Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpUtiliAssogRM() As Decimal
            Get
                With dt750_034.ImpUtiliAssogRMColumn
                    ' Amounts are exposed as Decimal throughout, so callers get no rounding from
                    ' binary floating point at this layer. Any scale or rounding rule is up to the
                    ' base helper and the column definition.
                    Return Me.GetFieldDec(Me(dt750_034.ImpUtiliAssogRMColumn), dt750_034.ImpUtiliAssogRMColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpUtiliAssogRMColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpUtiliAssogRMColumn), value, dt750_034.ImpUtiliAssogRMColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpUtiliAssogRM(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpUtiliAssogRMColumn
                    Return Me.GetFieldDec(Me(dt750_034.ImpUtiliAssogRMColumn), dt750_034.ImpUtiliAssogRMColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostM17() As Decimal
            Get
                With dt750_034.SalSostM17Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostM17Column), dt750_034.SalSostM17Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostM17Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostM17Column), value, dt750_034.SalSostM17Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostM17Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostM17Column), dt750_034.SalSostM17Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SalSostM18() As Decimal
            Get
                With dt750_034.SalSostM18Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostM18Column), dt750_034.SalSostM18Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SalSostM18Column
                    Me.SetField(Of Decimal)(Me(dt750_034.SalSostM18Column), value, dt750_034.SalSostM18Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SalSostM18Column
                    Return Me.GetFieldDec(Me(dt750_034.SalSostM18Column), dt750_034.SalSostM18Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SostM_SezVII() As Decimal
            Get
                With dt750_034.SostM_SezVIIColumn
                    ' SostM_SezVII and SostM_SezVII_I differ only by the trailing suffix. When
                    ' editing one, check that the other's column references were not touched by
                    ' mistake.
                    Return Me.GetFieldDec(Me(dt750_034.SostM_SezVIIColumn), dt750_034.SostM_SezVIIColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SostM_SezVIIColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.SostM_SezVIIColumn), value, dt750_034.SostM_SezVIIColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SostM_SezVIIColumn
                    Return Me.GetFieldDec(Me(dt750_034.SostM_SezVIIColumn), dt750_034.SostM_SezVIIColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property SostM_SezVII_I() As Decimal
            Get
                With dt750_034.SostM_SezVII_IColumn
                    Return Me.GetFieldDec(Me(dt750_034.SostM_SezVII_IColumn), dt750_034.SostM_SezVII_IColumn.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.SostM_SezVII_IColumn
                    Me.SetField(Of Decimal)(Me(dt750_034.SostM_SezVII_IColumn), value, dt750_034.SostM_SezVII_IColumn.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property SostM_SezVII_I(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.SostM_SezVII_IColumn
                    Return Me.GetFieldDec(Me(dt750_034.SostM_SezVII_IColumn), dt750_034.SostM_SezVII_IColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSost20_Q14_5() As Decimal
            Get
                With dt750_034.ImpSost20_Q14_5Column
                    ' The three ImpSost20 fields differ only in the middle segment of their names
                    ' and share the same type and pattern. A mix-up between their columns compiles
                    ' and runs silently, so each accessor's column must be checked against bridator
                    ' property name.
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q14_5Column), dt750_034.ImpSost20_Q14_5Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSost20_Q14_5Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSost20_Q14_5Column), value, dt750_034.ImpSost20_Q14_5Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSost20_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSost20_Q14_5Column
                    ' The overload returns exactly what GetFieldDec yields for this column and
                    ' flag. This layer adds no logic, so a change in sign behaviour belongs in the
                    ' base helper and affects every amount at once.
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q14_5Column), dt750_034.ImpSost20_Q14_5Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSost20_Q92_5() As Decimal
            Get
                With dt750_034.ImpSost20_Q92_5Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q92_5Column), dt750_034.ImpSost20_Q92_5Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSost20_Q92_5Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSost20_Q92_5Column), value, dt750_034.ImpSost20_Q92_5Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSost20_Q92_5(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSost20_Q92_5Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q92_5Column), dt750_034.ImpSost20_Q92_5Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        '***-----------------------------------------
        Public Overloads Property ImpSost20_Q93_5() As Decimal
            Get
                With dt750_034.ImpSost20_Q93_5Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q93_5Column), dt750_034.ImpSost20_Q93_5Column.ColumnName, False)
                End With
            End Get
            Set(value As Decimal)
                With dt750_034.ImpSost20_Q93_5Column
                    Me.SetField(Of Decimal)(Me(dt750_034.ImpSost20_Q93_5Column), value, dt750_034.ImpSost20_Q93_5Column.ColumnName)
                End With
            End Set
        End Property
        Public Overloads ReadOnly Property ImpSost20_Q93_5(ByVal bolNegative As Boolean) As Decimal
            Get
                With dt750_034.ImpSost20_Q93_5Column
                    Return Me.GetFieldDec(Me(dt750_034.ImpSost20_Q93_5Column), dt750_034.ImpSost20_Q93_5Column.ColumnName, bolNegative)
                End With
            End Get
        End Property
    End Class

End Class
