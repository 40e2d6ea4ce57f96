Option Strict Off
Option Explicit On

Imports System.ComponentModel


Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Only a read with the sign flag exists for this column. The property has no setter and no
        ''' parameterless form, so the row class cannot assign this value.
        ''' </summary>
        Public ReadOnly Property S53CR_ValoreC2(bolNegative As Boolean) As Long
            Get
                ' The flag is passed straight to GetFieldlong, together with the column name, so
                ' this read follows the same rule as the other sign-aware reads.
                Return MyBase.GetFieldlong(Me(Me.dt750_184.S53CR_ValoreC2Column), Me.dt750_184.S53CR_ValoreC2Column.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S54_c1Immobili column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S54_c1Immobili() As Long
            Get
                ' The parameterless getter always passes False for the sign flag, so reading
                ' S54_c1Immobili gives the same result as S54_c1Immobili(False).
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S54_c1ImmobiliColumn), Me.dt750_184.S54_c1ImmobiliColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S54_c1ImmobiliColumn
                ' Object is used so the current cell content can be held whatever it is, including
                ' DBNull.Value, which a DataRow returns for an empty cell.
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The setter never writes Value into the row directly. The column receives
                ' whatever oValue holds after SetField returns, so SetField must leave the new
                ' value in oValue. Reading the cell first lets SetField see the current content.
                ' If these steps were reordered, the cell would be written back with the old
                ' content.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Same column as the property above, but the caller picks the sign flag. This overload is
        ''' read-only, so writes always go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property S54_c1Immobili(bolNegative As Boolean) As Long
            Get
                ' Uses the same column and name as the parameterless getter; only the flag
                ' differs.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S54_c1ImmobiliColumn), Me.dt750_184.S54_c1ImmobiliColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S54_c2Immobili column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S54_c2Immobili() As Long
            Get
                ' Second column of the same item; it is independent of S54_c1Immobili, and neither
                ' setter touches the other cell.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S54_c2ImmobiliColumn), Me.dt750_184.S54_c2ImmobiliColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S54_c2ImmobiliColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The same read, SetField, write-back sequence as in S54_c1Immobili; the cell
                ' takes oValue as SetField leaves it.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the second column; passing False gives the same result as the
        ''' parameterless getter.
        ''' </summary>
        Public ReadOnly Property S54_c2Immobili(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S54_c2ImmobiliColumn), Me.dt750_184.S54_c2ImmobiliColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S55_c1AttiImmat column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S55_c1AttiImmat() As Long
            Get
                ' First column of the S55 item. Values are Long, so any whole number in the 64-bit
                ' range fits, but fractional amounts cannot be stored through this property.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S55_c1AttiImmatColumn), Me.dt750_184.S55_c1AttiImmatColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S55_c1AttiImmatColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The new value reaches the cell only through oValue after SetField; see
                ' S54_c1Immobili.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S55 first column; the flag is forwarded unchanged.
        ''' </summary>
        Public ReadOnly Property S55_c1AttiImmat(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S55_c1AttiImmatColumn), Me.dt750_184.S55_c1AttiImmatColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S55_c2AttiImmat column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S55_c2AttiImmat() As Long
            Get
                ' Second column of the S55 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S55_c2AttiImmatColumn), Me.dt750_184.S55_c2AttiImmatColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S55_c2AttiImmatColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell is overwritten with oValue as SetField leaves it.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S55 second column.
        ''' </summary>
        Public ReadOnly Property S55_c2AttiImmat(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S55_c2AttiImmatColumn), Me.dt750_184.S55_c2AttiImmatColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S56_c1AltreAtt column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S56_c1AltreAtt() As Long
            Get
                ' First column of the S56 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S56_c1AltreAttColumn), Me.dt750_184.S56_c1AltreAttColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S56_c1AltreAttColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The write-back below stores oValue as SetField leaves it, not Value.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S56 first column.
        ''' </summary>
        Public ReadOnly Property S56_c1AltreAtt(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S56_c1AltreAttColumn), Me.dt750_184.S56_c1AltreAttColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S56_c2AltreAtt column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S56_c2AltreAtt() As Long
            Get
                ' Second column of the S56 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S56_c2AltreAttColumn), Me.dt750_184.S56_c2AltreAttColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S56_c2AltreAttColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' Same ordering rule: read the cell, let SetField update oValue, then write oValue
                ' back.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S56 second column.
        ''' </summary>
        Public ReadOnly Property S56_c2AltreAtt(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S56_c2AltreAttColumn), Me.dt750_184.S56_c2AltreAttColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S57_c1Partec column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S57_c1Partec() As Long
            Get
                ' First column of the S57 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S57_c1PartecColumn), Me.dt750_184.S57_c1PartecColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S57_c1PartecColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S57 first column.
        ''' </summary>
        Public ReadOnly Property S57_c1Partec(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S57_c1PartecColumn), Me.dt750_184.S57_c1PartecColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S57_c2Partec column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S57_c2Partec() As Long
            Get
                ' Second column of the S57 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S57_c2PartecColumn), Me.dt750_184.S57_c2PartecColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S57_c2PartecColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S57 second column.
        ''' </summary>
        Public ReadOnly Property S57_c2Partec(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S57_c2PartecColumn), Me.dt750_184.S57_c2PartecColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S58_c1AltreAttFin column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S58_c1AltreAttFin() As Long
            Get
                ' First column of the S58 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S58_c1AltreAttFinColumn), Me.dt750_184.S58_c1AltreAttFinColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S58_c1AltreAttFinColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S58 first column.
        ''' </summary>
        Public ReadOnly Property S58_c1AltreAttFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S58_c1AltreAttFinColumn), Me.dt750_184.S58_c1AltreAttFinColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S58_c2AltreAttFin column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S58_c2AltreAttFin() As Long
            Get
                ' Second column of the S58 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S58_c2AltreAttFinColumn), Me.dt750_184.S58_c2AltreAttFinColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S58_c2AltreAttFinColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S58 second column.
        ''' </summary>
        Public ReadOnly Property S58_c2AltreAttFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S58_c2AltreAttFinColumn), Me.dt750_184.S58_c2AltreAttFinColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S59_c1ImpDiff column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S59_c1ImpDiff() As Long
            Get
                ' First column of the S59 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S59_c1ImpDiffColumn), Me.dt750_184.S59_c1ImpDiffColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S59_c1ImpDiffColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S59 first column.
        ''' </summary>
        Public ReadOnly Property S59_c1ImpDiff(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S59_c1ImpDiffColumn), Me.dt750_184.S59_c1ImpDiffColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S59_c2ImpDiff column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S59_c2ImpDiff() As Long
            Get
                ' Second column of the S59 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S59_c2ImpDiffColumn), Me.dt750_184.S59_c2ImpDiffColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S59_c2ImpDiffColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S59 second column.
        ''' </summary>
        Public ReadOnly Property S59_c2ImpDiff(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S59_c2ImpDiffColumn), Me.dt750_184.S59_c2ImpDiffColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S60_c1InvImm column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S60_c1InvImm() As Long
            Get
                ' First column of the S60 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S60_c1InvImmColumn), Me.dt750_184.S60_c1InvImmColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S60_c1InvImmColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S60 first column.
        ''' </summary>
        Public ReadOnly Property S60_c1InvImm(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S60_c1InvImmColumn), Me.dt750_184.S60_c1InvImmColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S60_c2InvImm column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S60_c2InvImm() As Long
            Get
                ' Second column of the S60 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S60_c2InvImmColumn), Me.dt750_184.S60_c2InvImmColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S60_c2InvImmColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S60 second column.
        ''' </summary>
        Public ReadOnly Property S60_c2InvImm(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S60_c2InvImmColumn), Me.dt750_184.S60_c2InvImmColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S61_c1Rim column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S61_c1Rim() As Long
            Get
                ' First column of the S61 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S61_c1RimColumn), Me.dt750_184.S61_c1RimColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S61_c1RimColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S61 first column.
        ''' </summary>
        Public ReadOnly Property S61_c1Rim(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S61_c1RimColumn), Me.dt750_184.S61_c1RimColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S61_c2Rim column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S61_c2Rim() As Long
            Get
                ' Second column of the S61 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S61_c2RimColumn), Me.dt750_184.S61_c2RimColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S61_c2RimColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S61 second column.
        ''' </summary>
        Public ReadOnly Property S61_c2Rim(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S61_c2RimColumn), Me.dt750_184.S61_c2RimColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S62_c1crediti column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S62_c1Crediti() As Long
            Get
                ' First column of the S62 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S62_c1CreditiColumn), Me.dt750_184.S62_c1CreditiColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S62_c1CreditiColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S62 first column.
        ''' </summary>
        Public ReadOnly Property S62_c1Crediti(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S62_c1CreditiColumn), Me.dt750_184.S62_c1CreditiColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S62_c2Crediti column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S62_c2Crediti() As Long
            Get
                ' Second column of the S62 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S62_c2CreditiColumn), Me.dt750_184.S62_c2CreditiColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S62_c2CreditiColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S62 second column.
        ''' </summary>
        Public ReadOnly Property S62_c2Crediti(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S62_c2CreditiColumn), Me.dt750_184.S62_c2CreditiColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S63_c1AttFin column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S63_c1AttFin() As Long
            Get
                ' First column of the S63 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S63_c1AttFinColumn), Me.dt750_184.S63_c1AttFinColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S63_c1AttFinColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S63 first column.
        ''' </summary>
        Public ReadOnly Property S63_c1AttFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S63_c1AttFinColumn), Me.dt750_184.S63_c1AttFinColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S63_c2AttFin column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S63_c2AttFin() As Long
            Get
                ' Second column of the S63 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S63_c2AttFinColumn), Me.dt750_184.S63_c2AttFinColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S63_c2AttFinColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S63 second column.
        ''' </summary>
        Public ReadOnly Property S63_c2AttFin(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S63_c2AttFinColumn), Me.dt750_184.S63_c2AttFinColumn.ColumnName, bolNegative)
            End Get
        End Property


        '''<summary>
        '''  Gets and sets the _750_184_S64_c1FondiLiq column's value
        '''</summary>
        '''<remarks>DBNull value cannot be used with VB.net.</remarks>
        '''<exception type="FieldNonValorizzatoException">If the columns value in
        '''  DBNull.</exception>
        Public Property S64_c1FondiLiq() As Long
            Get
                ' First column of the S64 item, read with the flag fixed at False.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S64_c1FondiLiqColumn), Me.dt750_184.S64_c1FondiLiqColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                'recuperiamo la colonna
                Dim dcCol As DataColumn = Me.dt750_184.S64_c1FondiLiqColumn
                Dim oValue As Object
                'recuperiamo il valore della colonna
                oValue = MyBase.Item(dcCol)
                ' The cell receives oValue after SetField, not Value itself.
                MyBase.SetField(oValue, Value, dcCol.ColumnName)
                'salviamo
                MyBase.Item(dcCol) = oValue
            End Set
        End Property
        ''' <summary>
        ''' Sign-aware read of the S64 first column; the flag is forwarded unchanged.
        ''' </summary>
        Public ReadOnly Property S64_c1FondiLiq(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S64_c1FondiLiqColumn), Me.dt750_184.S64_c1FondiLiqColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
End Class
