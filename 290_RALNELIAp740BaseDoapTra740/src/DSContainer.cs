using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_Utility;

namespace RALNELIA.p740.Base.Doap_Tra740
{
    // The container of the data sets read during the transfer, as the 750 and 760 transfers
    // hold it in their own assemblies (RALNELIA.obbedor.Base.Doap_Tra750.DSContainer,
    // RALNELIA.p760.Base.Doap_Tra760.DSContainer); no part below this one holds it.
    public class DSContainer
    {
        //dichiarazione corrente in elaborazione
        public string DichCorr = "";

        //costruzione contenitore delle dichiarazioni accedute
        public Dictionary<string, DataSetBase> colContainer = new Dictionary<string, DataSetBase>();

        //dichiarazioni accedute in sola lettura
        public List<string> lstLockedDich = new List<string>();

        /// <summary>
        /// Returns the cached data set for ds.DataSetName, reading or merging it only once per
        /// declaration; aDrOut gets the matching rows, or stays null when nothing new is merged.
        /// </summary>
        public Bridator.Framework.Base.Serv_DefBase.DataSetBase Load(Bridator.Framework.Base.Serv_DefBase.DataSetBase ds, string strTableName, Bridator.Framework.Base.Serv_DefBase.Conditions objConditions, string strQuery4Ds, out DataRow[] aDrOut, bool bolFirst = false)
        {

            Bridator.Framework.Base.Serv_DefBase.DataSetBase retdsOut = null;
            aDrOut = null;

            // Combining the set name with the current declaration lets the same set be read again
            // for a different declaration.
            string DichCorr = ds.DataSetName + this.DichCorr;

            if (lstRecIdx.Contains(DichCorr))
            {
                retdsOut = this.colContainer[ds.DataSetName];
                aDrOut = retdsOut.Tables[strTableName].Select(strQuery4Ds);

            }
            else
            {

                //verifica dichiarazione corrente
                if (this.colContainer.ContainsKey(ds.DataSetName))
                {
                    //estrazione da contenitore
                    retdsOut = this.colContainer[ds.DataSetName];

                    // verifica presenza questo record supplementare nella dichiarazione attuale
                    Bridator.Framework.Base.Serv_DefBase.DataSetBase dsAux =
                        Bridator.Framework.Base.Acda_Accesso.AcdaGenerico.FindBy(ds, strTableName, objConditions);

                    //eseguo marge solo se record esiste
                    if (dsAux.Tables[strTableName].Rows != null && dsAux.Tables[strTableName].Rows.Count > 0)
                    {
                        retdsOut = GestioneDataSet.EseguiMerge(retdsOut, dsAux);

                        aDrOut = retdsOut.Tables[strTableName].Select(strQuery4Ds);

                    }
                    
                }
                else
                {
                    // verifica presenza nelle dichiarazioni esterne
                    retdsOut = AcdaGenerico.FindBy(ds, strTableName, objConditions);
                    if (bolFirst)
                    {
                        // Rebuilding the dictionary lets the new entry come ahead of existing ones
                        // in the sequence passed to ToDictionary.
                        this.colContainer = new Dictionary<string, DataSetBase>() { { ds.DataSetName, retdsOut } }.Concat(colContainer)
                      .ToDictionary(k => k.Key, v => v.Value);
                    }
                    else
                        this.colContainer.Add(ds.DataSetName, retdsOut);
                    // Select() with no filter returns every row, so strQuery4Ds is not applied to
                    // a fresh read.
                    aDrOut = retdsOut.Tables[strTableName].Select(); 
                }

                // Recorded even when no row was merged, so later calls for this pair only filter
                // the cached set.
                lstRecIdx.Add(DichCorr);
            }

            return retdsOut;

        }

        /// <summary>
        /// Entries are DataSetName followed by DichCorr.
        /// </summary>
        public List<string> lstRecIdx = new List<string>();


    }
}
