using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Xml.Linq;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Serv_DefBase;

namespace RALNELIA.Framework.CS.Base.Serv_Utility_v3
{
    /// <summary>
    /// Gives a transfer the ColorId of the return it is writing.
    /// </summary>
    public class TrasferimentiEventHandler
    {
        public ColorId ColorId;

        /// <summary>
        /// A new ColorId for return strKeyDic of archive strNumArc, its changes marked with
        /// strOrigine (e.g. "CTB", from the accounts).
        /// </summary>
        public void create_ColorId(string strOrigine, SHRGestioneUtenti.Procedure eProc, SHRGestioneUtenti.ProcedureAnno eAnno, string strNumArc, string strKeyDic, DataSet dsCodCampi, object objPar)
        {
            ColorId = new ColorId(strOrigine, strNumArc, strKeyDic, dsCodCampi);
        }
    }

    /// <summary>
    /// Which fields of a return a transfer has written, and from where, so that the return shows
    /// them marked. While SuspendHandler is off, a value that changes on a row handed to
    /// AddEventHandler marks the row AreaUpd (it needs writing) and records the field; with a
    /// field-code table only the fields it lists are recorded. The
    /// record is kept per return in ARCHIVI\archive\CLRkey.XML of the session's drive.
    /// </summary>
    public class ColorId
    {
        private readonly string _strOrigine;
        private readonly string _strNumArc;
        private readonly string _strKeyDic;
        private readonly HashSet<string> _hsCampiAmmessi;
        private Dictionary<string, string> _dicCampi = new Dictionary<string, string>();
        private Dictionary<string, string> _dicOmbra;
        private readonly List<string> _lstCampiRun = new List<string>();
        private readonly Dictionary<DataTable, HashSet<DataRow>> _dicRighe = new Dictionary<DataTable, HashSet<DataRow>>();

        public bool SuspendHandler = false;

        public ColorId(string strOrigine, string strNumArc, string strKeyDic, DataSet dsCodCampi)
        {
            _strOrigine = strOrigine;
            _strNumArc = strNumArc;
            _strKeyDic = strKeyDic;
            if (dsCodCampi != null && dsCodCampi.Tables.Count > 0 && dsCodCampi.Tables[0].Rows.Count > 0
                && dsCodCampi.Tables[0].Columns.Contains("Tabella") && dsCodCampi.Tables[0].Columns.Contains("NomeCampo"))
            {
                _hsCampiAmmessi = new HashSet<string>(dsCodCampi.Tables[0].Rows.Cast<DataRow>()
                    .Select(r => Chiave(r["Tabella"].ToString().Trim(), r["NomeCampo"].ToString().Trim())), System.StringComparer.OrdinalIgnoreCase);
            }
        }

        /// <summary>
        /// The fields recorded: "table.field" and the origin of its value.
        /// </summary>
        public IReadOnlyDictionary<string, string> Campi => _dicCampi;

        public static string Chiave(string strTabella, string strCampo) => strTabella + "." + strCampo;

        public string FileXml
        {
            get
            {
                string strDrive = SHRGestioneUtenti.UtentiInterface?.Drive ?? "";
                return strDrive + CommonLibrary.Path.Tab + "\\" + _strNumArc + "\\CLR" + _strKeyDic.Trim() + ".XML";
            }
        }

        /// <summary>
        /// Loads the fields recorded before for this return; with none (or with bolNuovo and no
        /// file) the record starts empty.
        /// </summary>
        public void ClrLoadXML(bool bolNuovo)
        {
            _dicCampi = new Dictionary<string, string>();
            if (!File.Exists(FileXml)) return;
            foreach (XElement e in XElement.Load(FileXml).Elements("Campo"))
                _dicCampi[(string)e.Attribute("Nome")] = (string)e.Attribute("Origine") ?? "";
        }

        public void ClrSaveXml()
        {
            string strDir = Path.GetDirectoryName(FileXml);
            if (!string.IsNullOrEmpty(strDir)) Directory.CreateDirectory(strDir);
            new XElement("ColorId", new XAttribute("Dichiarazione", _strKeyDic ?? ""),
                _dicCampi.Select(c => new XElement("Campo", new XAttribute("Nome", c.Key), new XAttribute("Origine", c.Value)))).Save(FileXml);
        }

        public void AddEventHandler(DataRowBase dr) => AddEventHandler(new[] { dr });

        public void AddEventHandler(DataRowBase[] aRighe)
        {
            foreach (DataRow dr in aRighe.Where(r => r != null))
            {
                if (!_dicRighe.TryGetValue(dr.Table, out var righe))
                {
                    righe = new HashSet<DataRow>();
                    _dicRighe[dr.Table] = righe;
                    dr.Table.ColumnChanging += _ColumnChanging;
                }
                righe.Add(dr);
            }
        }

        public void RemoveEventHandler(DataRowBase dr) => RemoveEventHandler(new[] { dr });

        public void RemoveEventHandler(DataRowBase[] aRighe)
        {
            foreach (DataRow dr in aRighe.Where(r => r != null))
            {
                if (!_dicRighe.TryGetValue(dr.Table, out var righe)) continue;
                righe.Remove(dr);
                if (righe.Count == 0)
                {
                    dr.Table.ColumnChanging -= _ColumnChanging;
                    _dicRighe.Remove(dr.Table);
                }
            }
        }

        /// <summary>
        /// Stops recording on every row.
        /// </summary>
        public void RemoveEventHandler()
        {
            foreach (DataTable dt in _dicRighe.Keys) dt.ColumnChanging -= _ColumnChanging;
            _dicRighe.Clear();
        }

        private void _ColumnChanging(object sender, DataColumnChangeEventArgs e)
        {
            if (SuspendHandler) return;
            if (!_dicRighe.TryGetValue(e.Row.Table, out var righe) || !righe.Contains(e.Row)) return;
            object objPrima = e.Row.RowState == DataRowState.Deleted ? null : e.Row[e.Column];
            object objDopo = e.ProposedValue ?? System.DBNull.Value;
            if (Equals(objPrima, objDopo) || (Vuoto(objPrima) && Vuoto(objDopo))) return;
            if (e.Row is DataRowBase drb) drb.AreaUpd = true;
            string k = Chiave(e.Row.Table.TableName, e.Column.ColumnName);
            if (_hsCampiAmmessi != null && !_hsCampiAmmessi.Contains(k)) return;
            _dicCampi[k] = _strOrigine;
            _lstCampiRun.Add(k);
        }

        // An empty cell and an empty text or zero amount are the same value: writing one over the
        // other changes nothing.
        private static bool Vuoto(object v) => v == null || v == System.DBNull.Value || (v is string s && s.Length == 0)
            || (v is decimal || v is double || v is float || v is long || v is int || v is short || v is byte) && System.Convert.ToDecimal(v) == 0m;

        /// <summary>
        /// A section the user has forced (strForza "X") keeps its own values unmarked: the fields
        /// this ColorId recorded in ds's tables are dropped from the record.
        /// </summary>
        public void ControllaForzaturaQuadro(string strForza, DataSet ds)
        {
            if (strForza != "X" || ds == null) return;
            foreach (DataTable dt in ds.Tables)
                foreach (string k in _lstCampiRun.Where(c => c.StartsWith(dt.TableName + ".")).ToList())
                {
                    _dicCampi.Remove(k);
                    _lstCampiRun.Remove(k);
                }
        }

        /// <summary>
        /// Keeps a copy of the record, to go back to with RestoreShadow or drop with CloseShadow.
        /// </summary>
        public void CreateShadow() => _dicOmbra = new Dictionary<string, string>(_dicCampi);

        public void RestoreShadow()
        {
            if (_dicOmbra != null) _dicCampi = new Dictionary<string, string>(_dicOmbra);
        }

        public void CloseShadow() => _dicOmbra = null;
    }
}
