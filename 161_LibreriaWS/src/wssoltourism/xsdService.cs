/*
 * Turns a response of the soltourism service into a DataSet with four named tables. The
 * constructor creates the tables empty, each property fetches one by name, and
 * ReadXmlSerializable, called when a response is deserialized, reads the schema and diffgram sent
 * inline and merges them in.
 */
using System.Data;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;

namespace LibreriaWS.wssoltourism {
    
    /// <summary>
    /// The data set the soltourism PMS service returns, with its named tables: Tipologie (room
    /// types), Fatturazione (booking list), PrenotazioneDet (booking rows), PrenotazioneInfo (guest
    /// data). The service sends schema and data together; the tables it sends are merged into these.
    /// </summary>
    [System.Serializable]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlRoot("xsdService")]
    public partial class xsdService : DataSet {
        
        /// <summary>
        /// The tables start with no columns; they get their columns only from the schema merged in
        /// by ReadXmlSerializable.
        /// </summary>
        public xsdService() {
            this.DataSetName = "xsdService";
            base.Tables.Add(new TabellaDataTable("Tipologie"));
            base.Tables.Add(new TabellaDataTable("Fatturazione"));
            base.Tables.Add(new TabellaDataTable("PrenotazioneDet"));
            base.Tables.Add(new TabellaDataTable("PrenotazioneInfo"));
        }
        
        public TabellaDataTable Tipologie {
            get {
                return (TabellaDataTable)base.Tables["Tipologie"];
            }
        }
        
        public TabellaDataTable Fatturazione {
            get {
                return (TabellaDataTable)base.Tables["Fatturazione"];
            }
        }
        
        public TabellaDataTable PrenotazioneDet {
            get {
                return (TabellaDataTable)base.Tables["PrenotazioneDet"];
            }
        }
        
        public TabellaDataTable PrenotazioneInfo {
            get {
                return (TabellaDataTable)base.Tables["PrenotazioneInfo"];
            }
        }
        
        protected override void ReadXmlSerializable(XmlReader reader) {
            reader.MoveToContent();
            // Taken before the subtree is loaded: an empty element carries no schema or data, so
            // the tables stay empty.
            bool vuoto = reader.IsEmptyElement;
            XElement risultato = XElement.Load(reader.ReadSubtree());
            // Moves the outer reader past the element just loaded, so deserialization goes on from
            // the next node.
            reader.Read();
            if (vuoto) return;
            DataSet ds = new DataSet();
            XElement schema = risultato.Element(XName.Get("schema", "http://www.w3.org/2001/XMLSchema"));
            // The schema is read before the diffgram so that its rows find their tables and
            // columns.
            if (schema != null)
                ds.ReadXmlSchema(new System.IO.StringReader(schema.ToString()));
            XElement diffgram = risultato.Element(XName.Get("diffgram", "urn:schemas-microsoft-com:xml-diffgram-v1"));
            if (diffgram != null)
                ds.ReadXml(new System.IO.StringReader(diffgram.ToString()), XmlReadMode.DiffGram);
            // Tables are matched by name; columns, and any table not among the four, are added
            // from the response rather than dropped.
            this.Merge(ds, false, MissingSchemaAction.Add);
        }
        
        /// <summary>A table of the data set, whose rows are read by column name.</summary>
        [System.Serializable]
        public partial class TabellaDataTable : TypedTableBase<DataRow> {
            
            public TabellaDataTable() {
            }
            
            public TabellaDataTable(string nome) : base() {
                this.TableName = nome;
            }
            
            /// <summary>
            /// Lets Clone and Copy of a table return a TabellaDataTable rather than a plain
            /// DataTable.
            /// </summary>
            protected override DataTable CreateInstance() {
                return new TabellaDataTable();
            }
        }
    }
}
