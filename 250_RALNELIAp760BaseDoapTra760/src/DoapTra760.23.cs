/*
 * Declares two private enumerations nested in DoapTra760, a dataset cache and a plain field
 * holder. DSContainer.Load keeps one dataset per DataSet name in colContainer and logs each name
 * and DichCorr pair in lstRecIdx. A repeated pair only filters cached rows, while a new pair
 * fetches through AcdaGenerico.FindBy and merges the result. DichCorr must be set before calling
 * Load, since it is part of the key.
 */
using System;
using System.Windows.Forms;
using Bridator.Framework.Base.Pres_Utenti;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_Utility;
using Bridator.Framework.Base.Serv_NLog;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Acda_Accesso;
using System.Linq;
using System.Collections.Generic;
using System.Data;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        #region Nested types

        private enum Modalita
        {
            Inserimento,
            Variazione
        }

        private enum Provenienza
        {
            CTB_Quatelor,
            CTB_Terzi
        }

        #endregion Nested types
    }

    public class DSContainer
    {
        #region Fields

        /// <summary>
        /// Keyed by DataSet name only, so rows fetched for different DichCorr values accumulate in
        /// one dataset.
        /// </summary>
        public Dictionary<string, DataSetBase> colContainer = new Dictionary<string, DataSetBase>();
        public List<string> lstLockedDich = new List<string>();
        /// <summary>
        /// Each entry is a dataset name concatenated with DichCorr; its presence means that pair
        /// was already fetched.
        /// </summary>
        public List<string> lstRecIdx = new List<string>();
        public string DichCorr = "";

        #endregion Fields

        #region Methods

        public DataSetBase Load(DataSetBase ds, string strTableName, Conditions objConditions, string strQuery4Ds, out DataRow[] aDrOut, bool bolFirst = false)
        {
            DataSetBase dsRitorno = null;
            aDrOut = null;
            // For example, a dataset named "DsA" with DichCorr "7" gives the key "DsA7".
            string strIdx = ds.DataSetName + this.DichCorr;
            if (lstRecIdx.Contains(strIdx))
            {
                dsRitorno = colContainer[ds.DataSetName];
                // Cache hit: no database access, only the stored rows matching strQuery4Ds.
                aDrOut = dsRitorno.Tables[strTableName].Select(strQuery4Ds);
            }
            else
            {
                if (colContainer.ContainsKey(ds.DataSetName))
                {
                    dsRitorno = colContainer[ds.DataSetName];
                    DataSetBase dsAppo = AcdaGenerico.FindBy(ds, strTableName, objConditions);
                    // When the fetch returns no rows, nothing is merged and aDrOut stays null.
                    if ((dsAppo.Tables[strTableName].Rows != null) && (dsAppo.Tables[strTableName].Rows.Count > 0))
                    {
                        dsRitorno = GestioneDataSet.EseguiMerge(dsRitorno, dsAppo);
                        aDrOut = dsRitorno.Tables[strTableName].Select(strQuery4Ds);
                    }
                }
                else
                {
                    dsRitorno = AcdaGenerico.FindBy(ds, strTableName, objConditions);
                    if (bolFirst)
                    {
                        // Rebuilds the dictionary with the new entry inserted ahead of the
                        // existing ones instead of appended.
                        this.colContainer = (new Dictionary<string, DataSetBase>() { { ds.DataSetName, dsRitorno } })
                            .Concat(this.colContainer).ToDictionary(k => k.Key, v => v.Value);
                    }
                    else
                        this.colContainer.Add(ds.DataSetName, dsRitorno);
                    // A first load returns every row of the table and ignores the strQuery4Ds
                    // filter.
                    aDrOut = dsRitorno.Tables[strTableName].Select();
                }
                // Recorded even when the merge found no rows, so a later call for the same pair
                // takes the cached branch.
                this.lstRecIdx.Add(strIdx);
            }
            return dsRitorno;
        }

        #endregion Methods
    }

    internal class clsExtDicInfo
    {
        #region Fields

        internal string KeyNumDic = "";
        internal bool PronSta = false;
        internal bool CheckPassed = false;
        internal string IniPer = "";
        internal string FinPer = "";
        internal string IniPerPrec = "";
        internal string FinPerPrec = "";
        internal string SoloUnico = "";

        #endregion Fields
    }
}
