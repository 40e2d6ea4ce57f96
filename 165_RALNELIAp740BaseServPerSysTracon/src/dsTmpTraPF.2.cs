/*
 * Gives code outside the table typed access to each DataColumn object of the X804RF table, one
 * read-only property per column, so rows can be read and written by column reference instead of by
 * a name string. Each getter only returns the backing field named dc plus the property name
 * without its Column suffix; none of them looks the column up, copies it or checks it. A getter
 * therefore returns null if its field was never assigned. The properties share no state with one
 * another and need no call order, except that the backing fields must be set before any column is
 * used.
 */
namespace RALNELIA.p740.Base.Serv_PerSysTracont {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class dsTmpTraPF : global::Bridator.Framework.Base.Serv_DefBase.DataSetBase {
        
        public partial class X804RFDataTable : global::Bridator.Framework.Base.Serv_DefBase.DataTableBase, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// The getter returns the backing field as it stands, with no search of the table's
            /// Columns collection, so each call costs one field read and returns the same object
            /// for as long as the field is unchanged.
            /// </summary>
            public System.Data.DataColumn X804_DB7402025TCOColumn {
                get {
                    return this.dcX804_DB7402025TCO;
                }
            }
            
            /// <summary>
            /// Passing this object to the DataRow indexer, as in row[table.X804_FLAGColumn], reads
            /// the row's current value; a database null comes back as DBNull.Value rather than
            /// null, so test row.IsNull(column) before casting.
            /// </summary>
            public System.Data.DataColumn X804_FLAGColumn {
                get {
                    return this.dcX804_FLAG;
                }
            }
            
            /// <summary>
            /// The accessor exposes the column itself. Changing bridator properties, such as
            /// AllowDBNull, DefaultValue or ReadOnly, changes the schema for every row in this
            /// table.
            /// </summary>
            public System.Data.DataColumn X804_ChiaveColumn {
                // Because the same instance comes back on every call, comparing it with == against
                // the Column of DataColumnChangeEventArgs in a ColumnChanging handler tells
                // whether an edit touched this column.
                get {
                    return this.dcX804_Chiave;
                }
            }
            
            /// <summary>
            /// The returned column belongs to this table only; using it as the indexer key on a row
            /// of another DataTable, even one with the same schema, makes ADO.NET throw an
            /// ArgumentException, so the other table's column has to be fetched by name.
            /// </summary>
            public System.Data.DataColumn X804_CodFisColumn {
                get {
                    return this.dcX804_CodFis;
                }
            }
            
            /// <summary>
            /// Name-based APIs such as DataTable.Select, DataView.Sort and DataTable.Compute take
            /// strings, not column objects; building their expressions from column.ColumnName keeps
            /// them in step with the name the column actually carries.
            /// </summary>
            public System.Data.DataColumn X804_SubInsColumn {
                get {
                    return this.dcX804_SubIns;
                }
            }
            
            /// <summary>
            /// Setting ColumnName on this object renames the column in the table; this property
            /// keeps working because it holds the reference, but code that looks the column up by
            /// its old name string then finds nothing.
            /// </summary>
            public System.Data.DataColumn X804_ImpDalColumn {
                get {
                    return this.dcX804_ImpDal;
                }
            }
            
            /// <summary>
            /// column.Ordinal is the position in the table's Columns collection; if this column sat
            /// at index 10, row.ItemArray[10] would hold the same value as row[column].
            /// </summary>
            public System.Data.DataColumn X804_ImpAlColumn {
                get {
                    return this.dcX804_ImpAl;
                }
            }
            
            /// <summary>
            /// row[column, DataRowVersion.Original] gives the value as last accepted, while the
            /// plain indexer gives the current one; after AcceptChanges the two versions agree
            /// again.
            /// </summary>
            public System.Data.DataColumn X804_SimulazioneColumn {
                get {
                    return this.dcX804_Simulazione;
                }
            }
            
            /// <summary>
            /// With only a getter, callers cannot swap a different DataColumn in through this
            /// property; which column it names is decided solely by whatever assigns the backing
            /// field.
            /// </summary>
            public System.Data.DataColumn X804_TipoDichColumn {
                get {
                    return this.dcX804_TipoDich;
                }
            }
            
            /// <summary>
            /// column.DataType tells how to cast row[column]; ADO.NET refuses to change DataType
            /// once the table holds rows, throwing an ArgumentException, so a type change has to
            /// happen before data is loaded.
            /// </summary>
            public System.Data.DataColumn X804_RipCodifColumn {
                get {
                    return this.dcX804_RipCodif;
                }
            }
            
            /// <summary>
            /// If the column is taken out with Columns.Remove, its Table property becomes null
            /// while the backing field still points to it, and row[column] on the table's rows then
            /// throws; removing a column requires that nothing still reaches it through this
            /// getter.
            /// </summary>
            public System.Data.DataColumn X804_F1DesAtColumn {
                get {
                    return this.dcX804_F1DesAt;
                }
            }
            
            /// <summary>
            /// For a string column, MaxLength of -1 means no limit; with a value of 16, assigning a
            /// 17-character string through row[column] throws an ArgumentException.
            /// </summary>
            public System.Data.DataColumn X804_F1CodifColumn {
                get {
                    return this.dcX804_F1Codif;
                }
            }
            
            /// <summary>
            /// row.IsNull(column) uses the object directly and skips the name search that
            /// row.IsNull("name") performs, which keeps per-row cost down in loops over many rows.
            /// </summary>
            public System.Data.DataColumn X804_TraStudiColumn {
                get {
                    return this.dcX804_TraStudi;
                }
            }
            
            /// <summary>
            /// Assigning null through row[column] is stored as DBNull.Value; whether that store
            /// succeeds depends on AllowDBNull, and when it is false a NoNullAllowedException is
            /// thrown.
            /// </summary>
            public System.Data.DataColumn X804_CausaEsclStudiColumn {
                get {
                    return this.dcX804_CausaEsclStudi;
                }
            }
            
            /// <summary>
            /// Setting a value through this column on a row that belongs to the table raises
            /// ColumnChanging and then ColumnChanged, each carrying this same object as the event's
            /// Column.
            /// </summary>
            public System.Data.DataColumn X804_VarAttFColumn {
                get {
                    return this.dcX804_VarAttF;
                }
            }
            
            /// <summary>
            /// DataRow.SetColumnError(column, text) and GetColumnError(column) also take this
            /// object, so validation can attach a message to this cell without relying on the
            /// column's name.
            /// </summary>
            public System.Data.DataColumn X804_CodComColumn {
                get {
                    return this.dcX804_CodCom;
                }
            }
            
            /// <summary>
            /// DataTable.Merge and DataSet.Merge match columns by name, not by object, so the
            /// target table's column for this data is a different instance from the one returned
            /// here.
            /// </summary>
            public System.Data.DataColumn X804_ComAtColumn {
                get {
                    return this.dcX804_ComAt;
                }
            }
            
            /// <summary>
            /// After DataTable.Copy or Clone the new table has its own DataColumn objects; this
            /// getter, called on the source table, still returns the source's column, so the copy's
            /// rows must be read through the copy's columns.
            /// </summary>
            public System.Data.DataColumn X804_IndAtColumn {
                get {
                    return this.dcX804_IndAt;
                }
            }
            
            /// <summary>
            /// column.Caption falls back to ColumnName when no caption has been set, so a display
            /// bound to Caption shows the column name unless something assigns a caption to this
            /// object.
            /// </summary>
            public System.Data.DataColumn X804_CapAtColumn {
                get {
                    return this.dcX804_CapAt;
                }
            }
            
            /// <summary>
            /// A column with a non-empty Expression is computed, and writing to it through
            /// row[column] throws a ReadOnlyException; checking column.Expression first tells
            /// whether a write will be rejected.
            /// </summary>
            public System.Data.DataColumn X804_ProAtColumn {
                get {
                    return this.dcX804_ProAt;
                }
            }
            
            /// <summary>
            /// Sorting by this column goes through a string such as column.ColumnName + " DESC" in
            /// DataView.Sort; the view re-sorts as cell values change, without any call back into
            /// this getter.
            /// </summary>
            public System.Data.DataColumn X804_DatCessAttColumn {
                get {
                    return this.dcX804_DatCessAtt;
                }
            }
            
            /// <summary>
            /// The getter has no side effect and no code that can throw, so calling it inside event
            /// handlers or between BeginLoadData and EndLoadData leaves the table's state
            /// untouched.
            /// </summary>
            public System.Data.DataColumn X804_BarArtColumn {
                get {
                    return this.dcX804_BarArt;
                }
            }
            
            /// <summary>
            /// Setting Unique to true adds a UniqueConstraint; two rows with equal values here then
            /// make the second Add or assignment throw a ConstraintException while
            /// EnforceConstraints is true.
            /// </summary>
            public System.Data.DataColumn X804_RegForfSuccColumn {
                get {
                    return this.dcX804_RegForfSucc;
                }
            }
            
            /// <summary>
            /// column.DefaultValue fills this cell in rows created by NewRow that never set it;
            /// with a default of 0 a new row reads 0 here rather than DBNull.
            /// </summary>
            public System.Data.DataColumn X804_AzCongColumn {
                get {
                    return this.dcX804_AzCong;
                }
            }
            
            /// <summary>
            /// Reading row[column] on a row whose RowState is Deleted throws
            /// DeletedRowInaccessibleException; such a row is read with row[column,
            /// DataRowVersion.Original].
            /// </summary>
            public System.Data.DataColumn X804_ImpFamColumn {
                get {
                    return this.dcX804_ImpFam;
                }
            }
            
            /// <summary>
            /// Keeping the returned column in a local before a loop yields the same object as
            /// calling the getter on each pass, since neither path does a lookup.
            /// </summary>
            public System.Data.DataColumn X804_F4F5Column {
                get {
                    return this.dcX804_F4F5;
                }
            }
            
            /// <summary>
            /// column.Table points back to the owning table, so column.Table == table holds for
            /// this getter's result only while the column is still in the collection.
            /// </summary>
            public System.Data.DataColumn X804_SpeImmobiliColumn {
                get {
                    return this.dcX804_SpeImmobili;
                }
            }
            
            /// <summary>
            /// DataRow.SetNull is protected, so code outside the table clears this cell by
            /// assigning DBNull.Value through row[column], which needs AllowDBNull on the returned
            /// column.
            /// </summary>
            public System.Data.DataColumn X804_RicAltroColumn {
                get {
                    return this.dcX804_RicAltro;
                }
            }
            
            /// <summary>
            /// Name lookups in DataColumnCollection fall back to a case-insensitive match when no
            /// exact match exists, so a string lookup with different casing can still reach this
            /// column.
            /// </summary>
            public System.Data.DataColumn X804_Rim92_92b_93_94Column {
                get {
                    return this.dcX804_Rim92_92b_93_94;
                }
            }
            
            /// <summary>
            /// DataTable.Compute takes an expression string, such as "Sum(" + column.ColumnName +
            /// ")", not this object; on a table with no rows the sum comes back as DBNull.
            /// </summary>
            public System.Data.DataColumn X804_AltriIntColumn {
                get {
                    return this.dcX804_AltriInt;
                }
            }
            
            /// <summary>
            /// Summing row[column] over rows has to skip DBNull cells before the cast, because
            /// converting DBNull.Value to a numeric type throws an InvalidCastException.
            /// </summary>
            public System.Data.DataColumn X804_TotOnPasColumn {
                get {
                    return this.dcX804_TotOnPas;
                }
            }
            
            /// <summary>
            /// row.Field&lt;T&gt;(column) from the DataSetExtensions library accepts this object
            /// and returns null for a DBNull cell when T is a nullable type, avoiding a separate
            /// IsNull test.
            /// </summary>
            public System.Data.DataColumn X804_TotRicCompColumn {
                get {
                    return this.dcX804_TotRicComp;
                }
            }
            
            /// <summary>
            /// row.SetField(column, value) writes through this object and turns a null value into
            /// DBNull.Value, matching what the plain indexer does.
            /// </summary>
            public System.Data.DataColumn X804_TotRicNoTasColumn {
                get {
                    return this.dcX804_TotRicNoTas;
                }
            }
            
            /// <summary>
            /// A DataRelation built from this column, as new DataRelation(name, parentColumn,
            /// childColumn), keeps the object itself; both columns must sit in tables of the same
            /// data set.
            /// </summary>
            public System.Data.DataColumn X804_ImpIndedTOTColumn {
                get {
                    return this.dcX804_ImpIndedTOT;
                }
            }
            
            /// <summary>
            /// Putting this column in the table's PrimaryKey array makes Rows.Find look rows up by
            /// its value; Find throws a MissingPrimaryKeyException when PrimaryKey is empty.
            /// </summary>
            public System.Data.DataColumn X804_OneriAltroColumn {
                get {
                    return this.dcX804_OneriAltro;
                }
            }
            
            /// <summary>
            /// With AutoIncrement true, seed 1 and step 1, three rows added in a row get 1, 2 and 3
            /// in this cell; a negative step counts down instead.
            /// </summary>
            public System.Data.DataColumn X804_OneriIndedColumn {
                get {
                    return this.dcX804_OneriInded;
                }
            }
            
            /// <summary>
            /// column.ExtendedProperties is a per-column property collection, so tags stored there
            /// stay attached to this object and travel with it wherever the reference goes.
            /// </summary>
            public System.Data.DataColumn X804_SpeseArt164Column {
                get {
                    return this.dcX804_SpeseArt164;
                }
            }
            
            /// <summary>
            /// column.ColumnMapping decides how WriteXml writes this cell: Element as a child
            /// element, Attribute as an attribute, and Hidden leaves it out.
            /// </summary>
            public System.Data.DataColumn X804_MinusvNegColumn {
                get {
                    return this.dcX804_MinusvNeg;
                }
            }
            
            /// <summary>
            /// row.HasVersion(DataRowVersion.Proposed) is true only during an edit begun with
            /// BeginEdit, so row[column, DataRowVersion.Proposed] is readable only between
            /// BeginEdit and EndEdit or CancelEdit.
            /// </summary>
            public System.Data.DataColumn X804_AltreMinusvColumn {
                get {
                    return this.dcX804_AltreMinusv;
                }
            }
            
            /// <summary>
            /// row.RejectChanges restores this cell's Original value, so an edit made through
            /// row[column] is undone together with every other pending change on that row.
            /// </summary>
            public System.Data.DataColumn X804_MinusvEsentiColumn {
                get {
                    return this.dcX804_MinusvEsenti;
                }
            }
            
            /// <summary>
            /// In a ColumnChanging handler, setting e.ProposedValue replaces the value about to be
            /// stored in this column, which lets a handler normalise input before it lands.
            /// </summary>
            public System.Data.DataColumn X804_AmmNoDedBeniMatColumn {
                get {
                    return this.dcX804_AmmNoDedBeniMat;
                }
            }
            
            /// <summary>
            /// DataTable.GetChanges returns a new table with its own columns, so this getter,
            /// called on the source, cannot index rows of the change set.
            /// </summary>
            public System.Data.DataColumn X804_BeniInf516EuroColumn {
                get {
                    return this.dcX804_BeniInf516Euro;
                }
            }
            
            /// <summary>
            /// DataView.ToTable takes column names, so passing column.ColumnName keeps this column
            /// in the projected table, whose DataColumn object is a new instance.
            /// </summary>
            public System.Data.DataColumn X804_AmmNoDedBeniNoMatColumn {
                get {
                    return this.dcX804_AmmNoDedBeniNoMat;
                }
            }
            
            /// <summary>
            /// DataTable.ImportRow copies values into matching columns by name, so a source row
            /// lacking a column with this name leaves the cell at its default.
            /// </summary>
            public System.Data.DataColumn X804_AmmNoDed104Column {
                get {
                    return this.dcX804_AmmNoDed104;
                }
            }
            
            /// <summary>
            /// LoadDataRow takes values in Ordinal order; if this column's Ordinal were 40, the
            /// forty-first array entry would fill it, and a null entry leaves the cell at its
            /// default.
            /// </summary>
            public System.Data.DataColumn X804_AltriAmmoIndedColumn {
                get {
                    return this.dcX804_AltriAmmoInded;
                }
            }
            
            /// <summary>
            /// Writes through this column from more than one thread need outside locking, because
            /// DataTable and DataRow do not synchronise their own updates.
            /// </summary>
            public System.Data.DataColumn X804_CostiIndColumn {
                get {
                    return this.dcX804_CostiInd;
                }
            }
            
            /// <summary>
            /// row.ItemArray builds a new object array on every read, so indexing it by
            /// column.Ordinal inside a loop costs more than row[column] for a single cell.
            /// </summary>
            public System.Data.DataColumn X804_AltreSpeseColumn {
                get {
                    return this.dcX804_AltreSpese;
                }
            }
            
            /// <summary>
            /// Comparing row[column] with == compares boxed references, so two equal numbers stored
            /// in different rows compare false; object.Equals compares their values.
            /// </summary>
            public System.Data.DataColumn X804_AltreSpSostColumn {
                get {
                    return this.dcX804_AltreSpSost;
                }
            }
            
            /// <summary>
            /// column.ReadOnly set to true makes a later assignment through row[column] on an
            /// attached row throw a ReadOnlyException.
            /// </summary>
            public System.Data.DataColumn X804_SpeRappIndedColumn {
                get {
                    return this.dcX804_SpeRappInded;
                }
            }
            
            /// <summary>
            /// When a DataTableReader reads this table, GetOrdinal(column.ColumnName) gives the
            /// same index as column.Ordinal for the columns it exposes.
            /// </summary>
            public System.Data.DataColumn X804_SpeRappDed100Column {
                get {
                    return this.dcX804_SpeRappDed100;
                }
            }
            
            /// <summary>
            /// Binding a grid to the table resolves columns through the PropertyDescriptor that
            /// carries the column's name, not through this getter.
            /// </summary>
            public System.Data.DataColumn X804_SpeDedParzialeColumn {
                get {
                    return this.dcX804_SpeDedParziale;
                }
            }
            
            /// <summary>
            /// The backing field behind this property follows the same naming rule as every other
            /// field here, so a search for dcX804_Filler01 finds where the column is assigned.
            /// </summary>
            public System.Data.DataColumn X804_Filler01Column {
                get {
                    return this.dcX804_Filler01;
                }
            }
            
            /// <summary>
            /// row[column] boxes value types on every read, so reading a numeric cell in a tight
            /// loop allocates each time unless Field&lt;T&gt; is used.
            /// </summary>
            public System.Data.DataColumn X804_SpeAlbColumn {
                get {
                    return this.dcX804_SpeAlb;
                }
            }
            
            /// <summary>
            /// EndEdit validates constraints that involve this column; a violation makes EndEdit
            /// throw and leaves the row in its edit state.
            /// </summary>
            public System.Data.DataColumn X804_Art105_c1Column {
                get {
                    return this.dcX804_Art105_c1;
                }
            }
            
            /// <summary>
            /// AcceptChanges on the table copies every Current value into Original for this column,
            /// after which RowState is Unchanged for each row.
            /// </summary>
            public System.Data.DataColumn X804_AltriAccSvalColumn {
                get {
                    return this.dcX804_AltriAccSval;
                }
            }
            
            /// <summary>
            /// A DataColumn can belong to only one table at a time, so adding the returned object
            /// to another table's Columns throws an ArgumentException.
            /// </summary>
            public System.Data.DataColumn X804_SpEccQuotaDedColumn {
                get {
                    return this.dcX804_SpEccQuotaDed;
                }
            }
            
            /// <summary>
            /// DataRow.IsNull(column, DataRowVersion.Original) checks the old value, which a
            /// ColumnChanged handler can compare against the new one.
            /// </summary>
            public System.Data.DataColumn X804_DiffCambiAumColumn {
                get {
                    return this.dcX804_DiffCambiAum;
                }
            }
            
            /// <summary>
            /// column.AllowDBNull set to false is checked when rows are added or edited, so an
            /// existing row that already holds DBNull here throws only once it is touched again.
            /// </summary>
            public System.Data.DataColumn X804_CompPosDivAltriColumn {
                get {
                    return this.dcX804_CompPosDivAltri;
                }
            }
            
            /// <summary>
            /// Select filters written as column.ColumnName + " &gt; 0" skip rows where this cell is
            /// DBNull, since null compares neither above nor below 0.
            /// </summary>
            public System.Data.DataColumn X804_VarDivAumColumn {
                get {
                    return this.dcX804_VarDivAum;
                }
            }
            
            /// <summary>
            /// Names containing digits or underscores are usable in expressions as they stand;
            /// names with spaces or operator signs would need square brackets in Select strings.
            /// </summary>
            public System.Data.DataColumn X804_QuoLeaseBk_03Column {
                get {
                    return this.dcX804_QuoLeaseBk_03;
                }
            }
            
            /// <summary>
            /// A DataView built on a row filter naming this column re-evaluates the filter each
            /// time a row's value in this column changes.
            /// </summary>
            public System.Data.DataColumn X804_QuoPlusvCessColumn {
                get {
                    return this.dcX804_QuoPlusvCess;
                }
            }
            
            /// <summary>
            /// column.Namespace and column.Prefix shape the XML element names WriteXml uses for
            /// this cell and are read from the column object itself.
            /// </summary>
            public System.Data.DataColumn X804_AltriEsPrecColumn {
                get {
                    return this.dcX804_AltriEsPrec;
                }
            }
            
            /// <summary>
            /// Serialising the data set with WriteXmlSchema records this column's name, type and
            /// nullability, which ReadXmlSchema needs to rebuild the same schema.
            /// </summary>
            public System.Data.DataColumn X804_SpeTrasfContabColumn {
                get {
                    return this.dcX804_SpeTrasfContab;
                }
            }
            
            /// <summary>
            /// The VarAumVal properties from here on follow the same pattern with differing number
            /// suffixes; each returns the field with its own suffix, so a mistyped suffix points at
            /// a different column.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal01Column {
                get {
                    return this.dcX804_VarAumVal01;
                }
            }
            
            /// <summary>
            /// Casting row[column] to a type other than the stored one throws an
            /// InvalidCastException; reading column.DataType first shows which cast will work.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal03Column {
                get {
                    return this.dcX804_VarAumVal03;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal04Column {
                get {
                    return this.dcX804_VarAumVal04;
                }
            }
            
            /// <summary>
            /// The getter has no cache of its own; if the backing field is reassigned, the next
            /// call returns the new column and earlier references keep the old one.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal05Column {
                get {
                    return this.dcX804_VarAumVal05;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal06Column {
                get {
                    return this.dcX804_VarAumVal06;
                }
            }
            
            /// <summary>
            /// Any code keeping an old reference after a schema reload keeps pointing at a column
            /// that may no longer be in the table, and row[column] then throws.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal07Column {
                get {
                    return this.dcX804_VarAumVal07;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal10Column {
                get {
                    return this.dcX804_VarAumVal10;
                }
            }
            
            /// <summary>
            /// A column used in a DataView's Sort gets an index kept up to date on each change, so
            /// frequent writes through this column pay that upkeep.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal13Column {
                get {
                    return this.dcX804_VarAumVal13;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal15Column {
                get {
                    return this.dcX804_VarAumVal15;
                }
            }
            
            /// <summary>
            /// Changing DefaultValue on the returned object affects only rows created afterwards;
            /// rows already in the table keep their stored values.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal17Column {
                get {
                    return this.dcX804_VarAumVal17;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal18Column {
                get {
                    return this.dcX804_VarAumVal18;
                }
            }
            
            /// <summary>
            /// The property type is the general DataColumn, so reading the value needs a cast to
            /// whatever DataType the column holds.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal29Column {
                get {
                    return this.dcX804_VarAumVal29;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal30Column {
                get {
                    return this.dcX804_VarAumVal30;
                }
            }
            
            /// <summary>
            /// row[column.Ordinal] and row[column] read the same cell; the ordinal form skips the
            /// check that the column belongs to the row's table.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal33Column {
                get {
                    return this.dcX804_VarAumVal33;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal34Column {
                get {
                    return this.dcX804_VarAumVal34;
                }
            }
            
            /// <summary>
            /// Columns with AllowDBNull false that are left unset in a NewRow and have no
            /// DefaultValue make Rows.Add throw a NoNullAllowedException.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal35Column {
                get {
                    return this.dcX804_VarAumVal35;
                }
            }
            
            /// <summary>
            /// This getter sits between two VarAumVal columns and returns its own dcX804_TraVal39
            /// field, which keeps the accessor order free of any numeric sequence.
            /// </summary>
            public System.Data.DataColumn X804_TraVal39Column {
                get {
                    return this.dcX804_TraVal39;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal39Column {
                get {
                    return this.dcX804_VarAumVal39;
                }
            }
            
            /// <summary>
            /// DataTable.Clear removes every row but keeps this column in the schema, so the getter
            /// still returns a usable column afterwards.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal43Column {
                get {
                    return this.dcX804_VarAumVal43;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal44Column {
                get {
                    return this.dcX804_VarAumVal44;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal47Column {
                get {
                    return this.dcX804_VarAumVal47;
                }
            }
            
            /// <summary>
            /// DataTable.Reset clears the schema as well as the rows, after which this column no
            /// longer belongs to the table even though the backing field keeps its reference.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal53Column {
                get {
                    return this.dcX804_VarAumVal53;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal54Column {
                get {
                    return this.dcX804_VarAumVal54;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal56Column {
                get {
                    return this.dcX804_VarAumVal56;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal57Column {
                get {
                    return this.dcX804_VarAumVal57;
                }
            }
            
            /// <summary>
            /// Passing this column to row.GetParentRows or GetChildRows is not possible; those
            /// calls take a DataRelation, which can be built on this column.
            /// </summary>
            public System.Data.DataColumn X804_VarAumVal58Column {
                get {
                    return this.dcX804_VarAumVal58;
                }
            }
            
            public System.Data.DataColumn X804_VarAumVal59Column {
                get {
                    return this.dcX804_VarAumVal59;
                }
            }
            
            /// <summary>
            /// Reading a cell through this column after the row has been removed from the table
            /// with Rows.Remove throws, since a detached row's Current version is gone.
            /// </summary>
            public System.Data.DataColumn X804_UtiParColumn {
                get {
                    return this.dcX804_UtiPar;
                }
            }
            
            public System.Data.DataColumn X804_UtiTraspUnicoColumn {
                get {
                    return this.dcX804_UtiTraspUnico;
                }
            }
            
            /// <summary>
            /// A Detached row from NewRow already has this column's cell set from DefaultValue, and
            /// writes through row[column] on it raise no table events until Rows.Add.
            /// </summary>
            public System.Data.DataColumn X804_ProvImmNoStrumColumn {
                get {
                    return this.dcX804_ProvImmNoStrum;
                }
            }
            
            public System.Data.DataColumn X804_Util95c6Column {
                get {
                    return this.dcX804_Util95c6;
                }
            }
            
            /// <summary>
            /// Adding the row with Rows.Add raises RowChanged with action Add once for the whole
            /// row, not once per column.
            /// </summary>
            public System.Data.DataColumn X804_AltreSpeseDimColumn {
                get {
                    return this.dcX804_AltreSpeseDim;
                }
            }
            
            public System.Data.DataColumn X804_ProvNoCompAltroColumn {
                get {
                    return this.dcX804_ProvNoCompAltro;
                }
            }
            
            public System.Data.DataColumn X804_DiffCambiDimColumn {
                get {
                    return this.dcX804_DiffCambiDim;
                }
            }
            
            /// <summary>
            /// Comparing a column name in a switch on e.Column.ColumnName works too, but comparing
            /// e.Column with this object stays correct if the column is renamed.
            /// </summary>
            public System.Data.DataColumn X804_PlusvPartEs_DivSuccColumn {
                get {
                    return this.dcX804_PlusvPartEs_DivSucc;
                }
            }
            
            public System.Data.DataColumn X804_PlusvPartEs_BlackLisColumn {
                get {
                    return this.dcX804_PlusvPartEs_BlackLis;
                }
            }
            
            /// <summary>
            /// DataTable.Merge with preserveChanges true keeps the local Current value in this
            /// column and takes the incoming value as Original.
            /// </summary>
            public System.Data.DataColumn X804_DivIncassatiColumn {
                get {
                    return this.dcX804_DivIncassati;
                }
            }
            
            public System.Data.DataColumn X804_DivEsclusi_DivSuccColumn {
                get {
                    return this.dcX804_DivEsclusi_DivSucc;
                }
            }
            
            /// <summary>
            /// A column listed in a ForeignKeyConstraint as the child column makes a value with no
            /// matching parent throw an InvalidConstraintException on assignment.
            /// </summary>
            public System.Data.DataColumn X804_DivInc_BlackListColumn {
                get {
                    return this.dcX804_DivInc_BlackList;
                }
            }
            
            public System.Data.DataColumn X804_DivEscl_BlackListColumn {
                get {
                    return this.dcX804_DivEscl_BlackList;
                }
            }
            
            public System.Data.DataColumn X804_BonusCapEsenteColumn {
                get {
                    return this.dcX804_BonusCapEsente;
                }
            }
            
            /// <summary>
            /// Each Filler, S-numbered and lettered column below is reached the same way: the
            /// getter returns its field with no name check, so the property name is the only link
            /// to the field.
            /// </summary>
            public System.Data.DataColumn X804_PatentBox_c2Column {
                get {
                    return this.dcX804_PatentBox_c2;
                }
            }
            
            public System.Data.DataColumn X804_EsNaviPescaC5Column {
                get {
                    return this.dcX804_EsNaviPescaC5;
                }
            }
            
            public System.Data.DataColumn X804_C10AltriCompNeg_PFColumn {
                get {
                    return this.dcX804_C10AltriCompNeg_PF;
                }
            }
            
            /// <summary>
            /// BeginLoadData turns off notifications and constraint checks for this column as for
            /// the rest; EndLoadData turns them back on and throws if a stored value now breaks a
            /// constraint.
            /// </summary>
            public System.Data.DataColumn X804_BILANCI_Ric85Column {
                get {
                    return this.dcX804_BILANCI_Ric85;
                }
            }
            
            public System.Data.DataColumn X804_Filler18Column {
                get {
                    return this.dcX804_Filler18;
                }
            }
            
            public System.Data.DataColumn X804_DedForfAutColumn {
                get {
                    return this.dcX804_DedForfAut;
                }
            }
            
            /// <summary>
            /// DataRowView exposes this cell by name through drv[column.ColumnName] when rows are
            /// read through a DataView, since DataRowView has no indexer taking a DataColumn.
            /// </summary>
            public System.Data.DataColumn X804_DedAutoRegioneColumn {
                get {
                    return this.dcX804_DedAutoRegione;
                }
            }
            
            public System.Data.DataColumn X804_VarDivSucc99Column {
                get {
                    return this.dcX804_VarDivSucc99;
                }
            }
            
            public System.Data.DataColumn X804_CreImp99Column {
                get {
                    return this.dcX804_CreImp99;
                }
            }
            
            /// <summary>
            /// The column's Ordinal shifts when an earlier column is removed, so caching Ordinal is
            /// only valid while the schema does not change; caching the column object avoids that.
            /// </summary>
            public System.Data.DataColumn X804_ImpIndirEsPrecColumn {
                get {
                    return this.dcX804_ImpIndirEsPrec;
                }
            }
            
            public System.Data.DataColumn X804_CostiEsPrecColumn {
                get {
                    return this.dcX804_CostiEsPrec;
                }
            }
            
            public System.Data.DataColumn X804_QuoLeaseBk_04Column {
                get {
                    return this.dcX804_QuoLeaseBk_04;
                }
            }
            
            /// <summary>
            /// The VarDimVal properties that start here mirror the VarAumVal group above in form,
            /// each returning its own suffixed field with no shared logic.
            /// </summary>
            public System.Data.DataColumn X804_VarDimVal01Column {
                get {
                    return this.dcX804_VarDimVal01;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal03Column {
                get {
                    return this.dcX804_VarDimVal03;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal04Column {
                get {
                    return this.dcX804_VarDimVal04;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal05Column {
                get {
                    return this.dcX804_VarDimVal05;
                }
            }
            
            /// <summary>
            /// SetOrdinal(n) on the returned object moves the column inside the collection; with n
            /// of 0 it becomes first and every column before it shifts up by one.
            /// </summary>
            public System.Data.DataColumn X804_VarDimVal14Column {
                get {
                    return this.dcX804_VarDimVal14;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal15Column {
                get {
                    return this.dcX804_VarDimVal15;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal24Column {
                get {
                    return this.dcX804_VarDimVal24;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal25Column {
                get {
                    return this.dcX804_VarDimVal25;
                }
            }
            
            /// <summary>
            /// ReadXml into a data set whose schema already has this column fills it by element
            /// name and leaves the column object returned here unchanged.
            /// </summary>
            public System.Data.DataColumn X804_VarDimVal31Column {
                get {
                    return this.dcX804_VarDimVal31;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal32Column {
                get {
                    return this.dcX804_VarDimVal32;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal34Column {
                get {
                    return this.dcX804_VarDimVal34;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal40Column {
                get {
                    return this.dcX804_VarDimVal40;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal47Column {
                get {
                    return this.dcX804_VarDimVal47;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal50Column {
                get {
                    return this.dcX804_VarDimVal50;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal53Column {
                get {
                    return this.dcX804_VarDimVal53;
                }
            }
            
            /// <summary>
            /// The filler columns between numbered groups are plain schema columns: they take
            /// values, nulls and defaults exactly as any other column does.
            /// </summary>
            public System.Data.DataColumn X804_Filler12Column {
                get {
                    return this.dcX804_Filler12;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal55Column {
                get {
                    return this.dcX804_VarDimVal55;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal56Column {
                get {
                    return this.dcX804_VarDimVal56;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal57Column {
                get {
                    return this.dcX804_VarDimVal57;
                }
            }
            
            /// <summary>
            /// row[column] = row[column] still raises ColumnChanging and ColumnChanged and marks an
            /// Unchanged row as Modified, even though the value is the same.
            /// </summary>
            public System.Data.DataColumn X804_VarDimVal58Column {
                get {
                    return this.dcX804_VarDimVal58;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal59Column {
                get {
                    return this.dcX804_VarDimVal59;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal60Column {
                get {
                    return this.dcX804_VarDimVal60;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal61Column {
                get {
                    return this.dcX804_VarDimVal61;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal62Column {
                get {
                    return this.dcX804_VarDimVal62;
                }
            }
            
            /// <summary>
            /// RowState turns Modified on the first write through any column of an Unchanged row
            /// and stays Modified across further writes until AcceptChanges or RejectChanges.
            /// </summary>
            public System.Data.DataColumn X804_VarDimVal63Column {
                get {
                    return this.dcX804_VarDimVal63;
                }
            }
            
            public System.Data.DataColumn X804_Filler13Column {
                get {
                    return this.dcX804_Filler13;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal67Column {
                get {
                    return this.dcX804_VarDimVal67;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal68Column {
                get {
                    return this.dcX804_VarDimVal68;
                }
            }
            
            public System.Data.DataColumn X804_VarDimVal69Column {
                get {
                    return this.dcX804_VarDimVal69;
                }
            }
            
            /// <summary>
            /// The _c1 suffix here is part of the name as it stands; name-based lookups must
            /// include it, since no lookup trims or matches part of a name.
            /// </summary>
            public System.Data.DataColumn X804_ReddPart_c1Column {
                get {
                    return this.dcX804_ReddPart_c1;
                }
            }
            
            public System.Data.DataColumn X804_PerdPart_c1Column {
                get {
                    return this.dcX804_PerdPart_c1;
                }
            }
            
            public System.Data.DataColumn X804_ProvEse_c1Column {
                get {
                    return this.dcX804_ProvEse_c1;
                }
            }
            
            /// <summary>
            /// The AV_ columns are reached exactly like the rest: a field read, then row[column]
            /// for the value, with no grouping among them in this code.
            /// </summary>
            public System.Data.DataColumn X804_AV_CreFondC1Column {
                get {
                    return this.dcX804_AV_CreFondC1;
                }
            }
            
            public System.Data.DataColumn X804_AV_CreEsteroC1Column {
                get {
                    return this.dcX804_AV_CreEsteroC1;
                }
            }
            
            public System.Data.DataColumn X804_AV_CreAltriC1Column {
                get {
                    return this.dcX804_AV_CreAltriC1;
                }
            }
            
            public System.Data.DataColumn X804_F52c5ManColumn {
                get {
                    return this.dcX804_F52c5Man;
                }
            }
            
            public System.Data.DataColumn X804_AV_RitC1Column {
                get {
                    return this.dcX804_AV_RitC1;
                }
            }
            
            public System.Data.DataColumn X804_AV_EccTrasC1Column {
                get {
                    return this.dcX804_AV_EccTrasC1;
                }
            }
            
            public System.Data.DataColumn X804_AV_AccTrasC1Column {
                get {
                    return this.dcX804_AV_AccTrasC1;
                }
            }
            
            public System.Data.DataColumn X804_AV_ImpEstereC1Column {
                get {
                    return this.dcX804_AV_ImpEstereC1;
                }
            }
            
            /// <summary>
            /// The S25 and S26 columns come in Num and Imp pairs by name only; nothing here ties
            /// one to the other, so filling one never touches its partner.
            /// </summary>
            public System.Data.DataColumn X804_S25_c1NumColumn {
                get {
                    return this.dcX804_S25_c1Num;
                }
            }
            
            public System.Data.DataColumn X804_S25_c2ImpColumn {
                get {
                    return this.dcX804_S25_c2Imp;
                }
            }
            
            public System.Data.DataColumn X804_S25_c3NumColumn {
                get {
                    return this.dcX804_S25_c3Num;
                }
            }
            
            public System.Data.DataColumn X804_S25_c4ImpColumn {
                get {
                    return this.dcX804_S25_c4Imp;
                }
            }
            
            public System.Data.DataColumn X804_S26_c1NumColumn {
                get {
                    return this.dcX804_S26_c1Num;
                }
            }
            
            public System.Data.DataColumn X804_S26_c2ImpColumn {
                get {
                    return this.dcX804_S26_c2Imp;
                }
            }
            
            public System.Data.DataColumn X804_S26_c3NumColumn {
                get {
                    return this.dcX804_S26_c3Num;
                }
            }
            
            public System.Data.DataColumn X804_S26_c4ImpColumn {
                get {
                    return this.dcX804_S26_c4Imp;
                }
            }
            
            /// <summary>
            /// An event handler that needs both this column and the next one reads each through its
            /// own getter; no accessor here reads or writes a row.
            /// </summary>
            public System.Data.DataColumn X804_SpNewCostEsPrecColumn {
                get {
                    return this.dcX804_SpNewCostEsPrec;
                }
            }
            
            public System.Data.DataColumn X804_SpNewCostEsCorrColumn {
                get {
                    return this.dcX804_SpNewCostEsCorr;
                }
            }
            
            public System.Data.DataColumn X804_S32PossessoDocColumn {
                get {
                    return this.dcX804_S32PossessoDoc;
                }
            }
            
            public System.Data.DataColumn X804_S32CompPositiviColumn {
                get {
                    return this.dcX804_S32CompPositivi;
                }
            }
            
            public System.Data.DataColumn X804_S32CompNegativiColumn {
                get {
                    return this.dcX804_S32CompNegativi;
                }
            }
            
            public System.Data.DataColumn X804_S40TotRitColumn {
                get {
                    return this.dcX804_S40TotRit;
                }
            }
            
            public System.Data.DataColumn X804_RipSvalEsPrecColumn {
                get {
                    return this.dcX804_RipSvalEsPrec;
                }
            }
            
            /// <summary>
            /// DataRow.GetColumnsInError returns the DataColumn objects that carry an error, so
            /// checking it against this object finds whether validation flagged this cell.
            /// </summary>
            public System.Data.DataColumn X804_CR_AmmCompC1Column {
                get {
                    return this.dcX804_CR_AmmCompC1;
                }
            }
            
            public System.Data.DataColumn X804_CR_SvalC1Column {
                get {
                    return this.dcX804_CR_SvalC1;
                }
            }
            
            public System.Data.DataColumn X804_CR_RivCreC1Column {
                get {
                    return this.dcX804_CR_RivCreC1;
                }
            }
            
            public System.Data.DataColumn X804_CR_RisFinC1Column {
                get {
                    return this.dcX804_CR_RisFinC1;
                }
            }
            
            public System.Data.DataColumn X804_CR_ValoreC1Column {
                get {
                    return this.dcX804_CR_ValoreC1;
                }
            }
            
            public System.Data.DataColumn X804_CR_AmmCompC2Column {
                get {
                    return this.dcX804_CR_AmmCompC2;
                }
            }
            
            public System.Data.DataColumn X804_CR_ValoreC2Column {
                get {
                    return this.dcX804_CR_ValoreC2;
                }
            }
            
            /// <summary>
            /// The _Bil and _Fis columns that follow are separate columns with separate fields;
            /// writing one leaves the matching other unchanged.
            /// </summary>
            public System.Data.DataColumn X804_PerditaCrediti_BilColumn {
                get {
                    return this.dcX804_PerditaCrediti_Bil;
                }
            }
            
            public System.Data.DataColumn X804_UtilFondo_BilColumn {
                get {
                    return this.dcX804_UtilFondo_Bil;
                }
            }
            
            public System.Data.DataColumn X804_PerdNoRil_BilColumn {
                get {
                    return this.dcX804_PerdNoRil_Bil;
                }
            }
            
            public System.Data.DataColumn X804_PerditaCrediti_FisColumn {
                get {
                    return this.dcX804_PerditaCrediti_Fis;
                }
            }
            
            public System.Data.DataColumn X804_PerdNoRil_FisColumn {
                get {
                    return this.dcX804_PerdNoRil_Fis;
                }
            }
            
            /// <summary>
            /// The S97 to S120 accessors run in the order their fields are named, with gaps where
            /// no column exists; the order of accessors does not set column Ordinals.
            /// </summary>
            public System.Data.DataColumn X804_S97ImmImmatColumn {
                get {
                    return this.dcX804_S97ImmImmat;
                }
            }
            
            public System.Data.DataColumn X804_S98_c1FdoAmmortColumn {
                get {
                    return this.dcX804_S98_c1FdoAmmort;
                }
            }
            
            public System.Data.DataColumn X804_S98_c2ImmMatColumn {
                get {
                    return this.dcX804_S98_c2ImmMat;
                }
            }
            
            public System.Data.DataColumn X804_S99ImmFinColumn {
                get {
                    return this.dcX804_S99ImmFin;
                }
            }
            
            public System.Data.DataColumn X804_S100RimanenzeColumn {
                get {
                    return this.dcX804_S100Rimanenze;
                }
            }
            
            public System.Data.DataColumn X804_S101CrClientiColumn {
                get {
                    return this.dcX804_S101CrClienti;
                }
            }
            
            public System.Data.DataColumn X804_S102AltriCredColumn {
                get {
                    return this.dcX804_S102AltriCred;
                }
            }
            
            public System.Data.DataColumn X804_S103AttFinNoImmColumn {
                get {
                    return this.dcX804_S103AttFinNoImm;
                }
            }
            
            public System.Data.DataColumn X804_S104DispLiqColumn {
                get {
                    return this.dcX804_S104DispLiq;
                }
            }
            
            public System.Data.DataColumn X804_S105RatRiscAttColumn {
                get {
                    return this.dcX804_S105RatRiscAtt;
                }
            }
            
            public System.Data.DataColumn X804_RipSalIniColumn {
                get {
                    return this.dcX804_RipSalIni;
                }
            }
            
            public System.Data.DataColumn X804_S107_c1PNInizColumn {
                get {
                    return this.dcX804_S107_c1PNIniz;
                }
            }
            
            /// <summary>
            /// This accessor sits among the S-numbered ones without a number of its own and returns
            /// its own field the same way.
            /// </summary>
            public System.Data.DataColumn X804_PNDaContabColumn {
                get {
                    return this.dcX804_PNDaContab;
                }
            }
            
            public System.Data.DataColumn X804_S108FdoRiscColumn {
                get {
                    return this.dcX804_S108FdoRisc;
                }
            }
            
            public System.Data.DataColumn X804_S109TFRColumn {
                get {
                    return this.dcX804_S109TFR;
                }
            }
            
            public System.Data.DataColumn X804_S110DebEntro12Column {
                get {
                    return this.dcX804_S110DebEntro12;
                }
            }
            
            public System.Data.DataColumn X804_S111DebOltre12Column {
                get {
                    return this.dcX804_S111DebOltre12;
                }
            }
            
            public System.Data.DataColumn X804_S112DebForColumn {
                get {
                    return this.dcX804_S112DebFor;
                }
            }
            
            public System.Data.DataColumn X804_S113AltriDebColumn {
                get {
                    return this.dcX804_S113AltriDeb;
                }
            }
            
            public System.Data.DataColumn X804_S114RatRiscPassColumn {
                get {
                    return this.dcX804_S114RatRiscPass;
                }
            }
            
            /// <summary>
            /// Rows.Find on a PrimaryKey built from other columns returns the row, and this column
            /// is then read from it with row[column] as usual.
            /// </summary>
            public System.Data.DataColumn X804_S116RicColumn {
                get {
                    return this.dcX804_S116Ric;
                }
            }
            
            public System.Data.DataColumn X804_S117_c1CostiDipColumn {
                get {
                    return this.dcX804_S117_c1CostiDip;
                }
            }
            
            public System.Data.DataColumn X804_S117_c2CostiColumn {
                get {
                    return this.dcX804_S117_c2Costi;
                }
            }
            
            public System.Data.DataColumn X804_S118_c2MinusvColumn {
                get {
                    return this.dcX804_S118_c2Minusv;
                }
            }
            
            public System.Data.DataColumn X804_S119_c2MinusvColumn {
                get {
                    return this.dcX804_S119_c2Minusv;
                }
            }
            
            public System.Data.DataColumn X804_S119_c4MinusvColumn {
                get {
                    return this.dcX804_S119_c4Minusv;
                }
            }
            
            public System.Data.DataColumn X804_S119_c5DividColumn {
                get {
                    return this.dcX804_S119_c5Divid;
                }
            }
            
            public System.Data.DataColumn X804_TraVariazioneColumn {
                get {
                    return this.dcX804_TraVariazione;
                }
            }
            
            public System.Data.DataColumn X804_S120VarCritValColumn {
                get {
                    return this.dcX804_S120VarCritVal;
                }
            }
            
            /// <summary>
            /// The ErogLib columns that follow differ only in their final letters, so a lookup by
            /// name has to spell those letters exactly.
            /// </summary>
            public System.Data.DataColumn X804_TotaleErogColumn {
                get {
                    return this.dcX804_TotaleErog;
                }
            }
            
            public System.Data.DataColumn X804_ErogLibLettAColumn {
                get {
                    return this.dcX804_ErogLibLettA;
                }
            }
            
            public System.Data.DataColumn X804_ErogLibLettBColumn {
                get {
                    return this.dcX804_ErogLibLettB;
                }
            }
            
            public System.Data.DataColumn X804_ErogLibLettDColumn {
                get {
                    return this.dcX804_ErogLibLettD;
                }
            }
            
            public System.Data.DataColumn X804_ErogLibLettGColumn {
                get {
                    return this.dcX804_ErogLibLettG;
                }
            }
            
            public System.Data.DataColumn X804_ErogLibLettHColumn {
                get {
                    return this.dcX804_ErogLibLettH;
                }
            }
            
            public System.Data.DataColumn X804_ErogLibLettOColumn {
                get {
                    return this.dcX804_ErogLibLettO;
                }
            }
            
            public System.Data.DataColumn X804_ErogLibLettO_terColumn {
                get {
                    return this.dcX804_ErogLibLettO_ter;
                }
            }
            
            public System.Data.DataColumn X804_ErogLibLettDedColumn {
                get {
                    return this.dcX804_ErogLibLettDed;
                }
            }
            
            /// <summary>
            /// row[column] throws an IndexOutOfRangeException only for ordinal or name lookups;
            /// using this object on a row of its own table reaches the cell directly.
            /// </summary>
            public System.Data.DataColumn X804_RicaviColumn {
                get {
                    return this.dcX804_Ricavi;
                }
            }
            
            public System.Data.DataColumn X804_RicaviLettFColumn {
                get {
                    return this.dcX804_RicaviLettF;
                }
            }
            
            public System.Data.DataColumn X804_AltriProvRicColumn {
                get {
                    return this.dcX804_AltriProvRic;
                }
            }
            
            public System.Data.DataColumn X804_IncrLavIntColumn {
                get {
                    return this.dcX804_IncrLavInt;
                }
            }
            
            public System.Data.DataColumn X804_AltriCompPosImpColumn {
                get {
                    return this.dcX804_AltriCompPosImp;
                }
            }
            
            /// <summary>
            /// This accessor follows the same pattern as the other filler columns. Bridator column stays
            /// part of the table's schema, and any copy or merge with another table carries it
            /// along.
            /// </summary>
            public System.Data.DataColumn X804_Filler02Column {
                // Like every accessor here, this getter holds no state and returns only the field,
                // so calling it any number of times in any order gives the same object.
                get {
                    return this.dcX804_Filler02;
                }
            }
            
            public System.Data.DataColumn X804_Filler03Column {
                get {
                    return this.dcX804_Filler03;
                }
            }
            
            /// <summary>
            /// Filler columns are interleaved with named ones in this stretch, so the accessor
            /// order is not a guide to which columns hold data.
            /// </summary>
            public System.Data.DataColumn X804_EsIniOpereColumn {
                get {
                    return this.dcX804_EsIniOpere;
                }
            }
            
            public System.Data.DataColumn X804_Filler04Column {
                get {
                    return this.dcX804_Filler04;
                }
            }
            
            public System.Data.DataColumn X804_RimFinOpereColumn {
                get {
                    return this.dcX804_RimFinOpere;
                }
            }
            
            /// <summary>
            /// The AggFisso columns are separate columns despite the shared suffix; each getter
            /// returns its own field and none is derived from another.
            /// </summary>
            public System.Data.DataColumn X804_RicAggioFissoColumn {
                get {
                    return this.dcX804_RicAggioFisso;
                }
            }
            
            public System.Data.DataColumn X804_EsIniAggFissoColumn {
                get {
                    return this.dcX804_EsIniAggFisso;
                }
            }
            
            public System.Data.DataColumn X804_RimFinAggFissoColumn {
                get {
                    return this.dcX804_RimFinAggFisso;
                }
            }
            
            public System.Data.DataColumn X804_CostiAggFissoColumn {
                get {
                    return this.dcX804_CostiAggFisso;
                }
            }
            
            public System.Data.DataColumn X804_BeniDistrAggioColumn {
                get {
                    return this.dcX804_BeniDistrAggio;
                }
            }
            
            /// <summary>
            /// The _Tot and _Min columns here are stored independently; no code in these accessors
            /// keeps one consistent with the other.
            /// </summary>
            public System.Data.DataColumn X804_EsIniMerci_TotColumn {
                get {
                    return this.dcX804_EsIniMerci_Tot;
                }
            }
            
            public System.Data.DataColumn X804_EsIniMerci_MinColumn {
                get {
                    return this.dcX804_EsIniMerci_Min;
                }
            }
            
            /// <summary>
            /// Accessors for this table's columns end here. Adding a column means adding bridator
            /// backing field and an accessor in the same form.
            /// </summary>
            public System.Data.DataColumn X804_RimFinMerci_TotColumn {
                // This getter ends the same pattern: it returns dcX804_RimFinMerci_Tot as stored,
                // so its result is null until that field is assigned.
                get {
                    return this.dcX804_RimFinMerci_Tot;
                }
            }
        }
    }
}
