/*
 * Imports AC-section rows from the temporary transfer dataset into the 760 declaration: one path
 * handles parent records (table 081) and the other handles child supplier records (table 082),
 * which are linked to a parent. Each path loads the current table through _objDsContanier.Load,
 * using conditions from _PrepareCondition or _PrepareConditionSon. It then looks up the row by
 * KeyCodFis with DataTable.Select, or builds a detached row through _RetACPadreNewRow or
 * _RetACFiglioNewRow. When the row reports AreaUpd, detached rows are attached to their tables,
 * flags on _drQuadriCompilati760 are set to "X", and _WriteChkListContab runs.
 * _WriteDataChkListContab runs at the end of each path that does not return early.
 */
using System;
using System.Data;
using RALNELIA.Framework.CS.Base.Serv_Utility;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.p760.Base.Serv_Persistenza;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {

        /// <summary>
        /// Imports one X814 row as a parent record. The cast below throws InvalidCastException for
        /// any other row type. If a 081 row with the same fiscal code is already loaded, the method
        /// returns before any write, including _WriteDataChkListContab.
        /// </summary>
        private void _QuaACPadre(DataRow dr)
        {
            Bridator.Framework.Base.Serv_DefBase.Conditions enumConditions;
            string strFieldName;

            RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X814ACPSocRow dr814 = (RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X814ACPSocRow)dr;
            RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X814ACPSocDataTable dt814 = _dsTmpTraSC.X814ACPSoc;

            ds760_081 ds081 = new ds760_081();
            DataRow[] drLoaded081;
            ds760_081._760_081DataTable tb081 = ds081._760_081;
            _PrepareCondition(ds081._760_081.TableName, out enumConditions, out strFieldName);
            ds081 = (ds760_081)_objDsContanier.Load(ds081, ds081._760_081.TableName, enumConditions, strFieldName, out drLoaded081, true);
            // When the load yields no rows, the lookup is skipped and a new parent is always
            // built.
            if (drLoaded081 != null && drLoaded081.Length != 0)
            {
                DataRow[] dv081 = ds081._760_081.Select("KeyCodFis='" + dr814.X814_CodFisC + "'");
                if (dv081 != null && dv081.Length != 0) //ACPadre presente
                {
                    // An existing parent is left untouched: bridator cadastral and registration data
                    // are never overwritten by the import.
                    return;
                }

            }
            // The new row stays detached, outside ds081, until it is added under the AreaUpd
            // check.
            ds760_081._760_081Row dr081 = _RetACPadreNewRow(ds081, dr814.X814_CodFisC);
            dr081.Denominazione = dr814.X814_Denominazione;
            dr081.AC2_CodCom = dr814.X814_AC2_CodCom;
            dr081.AC2_Comune = dr814.X814_AC2_Comune;
            // The value goes through ToString and Calcoli.ValShort before it is stored in the
            // short column.
            dr081.AC2_TerUrb = Calcoli.ValShort(dr814.X814_AC2_TerUrb.ToString());
            dr081.AC2_UrbCom = dr814.X814_AC2_UrbCom;
            dr081.AC2_Foglio = dr814.X814_AC2_Foglio;
            dr081.AC2_PartC1 = dr814.X814_AC2_PartC1;
            dr081.AC2_PartC2 = dr814.X814_AC2_PartC2;
            dr081.AC2_SubAlt = dr814.X814_AC2_SubAlt;
            dr081.AC3_AccData = Tracont.DateTimeToString(dr814.X814_AC3_AccData);
            dr081.AC3_AccNum = dr814.X814_AC3_AccNum;
            dr081.AC3_AccCodPro = dr814.X814_AC3_AccCodPro;
            // The province description is looked up from the code assigned on the line above, so
            // that assignment must come first.
            dr081.AC3_AccDesPro = _RetDatiProvincia(dr081.AC3_AccCodPro);
            // If AreaUpd is false, the detached row is never added and is dropped when the method
            // ends, but the checklist data write below still runs.
            if (dr081.AreaUpd)
            {
                if (dr081.RowState == DataRowState.Detached) ds081._760_081.Add_760_081Row(dr081);

                // SocEnte equal to 0 sets the S_ flag; any other value sets the E_ flag.
                if (_drAnagragrafica760.SocEnte == 0) _drQuadriCompilati760.S_RichAC = "X";
                else _drQuadriCompilati760.E_RichAC = "X";

                _drQuadriCompilati760.CompRedditi = "X";
                _drQuadriCompilati760.Ricalcola760 = "X";

                // The declaration type is copied before the checklist write, which takes bridator type
                // from _shrmTipoDich.
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            _WriteDataChkListContab();
        }
        /// <summary>
        /// Imports one X815 row as a child supplier. It first resolves the parent 081 row by the
        /// parent fiscal code X815_CodFisC, reusing the first match or building a detached one. It
        /// then resolves the 082 row by the child fiscal code X815_CodFisF the same way.
        /// </summary>
        private void _QuaACFiglio(DataRow dr)
        {
            Bridator.Framework.Base.Serv_DefBase.Conditions enumConditions;
            string strFieldName;
            RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X815ACFSocRow dr815 = (RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X815ACFSocRow)dr;
            RALNELIA.p760.Base.Serv_PerSysTracont.dsTmpTraSC.X815ACFSocDataTable dt815 = _dsTmpTraSC.X815ACFSoc;


            ds760_081 ds081 = new ds760_081();
            DataRow[] drLoaded081;
            ds760_081._760_081DataTable tb081 = ds081._760_081;
            _PrepareCondition(ds081._760_081.TableName, out enumConditions, out strFieldName);
            ds081 = (ds760_081)_objDsContanier.Load(ds081, ds081._760_081.TableName, enumConditions, strFieldName, out drLoaded081, true);

            ds760_082 ds082;
            ds760_082._760_082Row dr082;
            DataRow[] drLoaded082;
            ds760_082._760_082DataTable tb082;
            ds760_081._760_081Row dr081;
            // The parent must be resolved before the child, because a new child copies the
            // parent's ChiaveMov.
            if (drLoaded081 != null && drLoaded081.Length != 0)
            {
                DataRow[] dv081 = ds081._760_081.Select("KeyCodFis='" + dr815.X815_CodFisC + "'");
                if (dv081 != null && dv081.Length != 0) //ACPadre presente
                {
                    dr081 = (ds760_081._760_081Row)dv081[0];
                }
                else //ACPadre non presente, preparo DataSet e DataTable e li passo ai metodi _RetACPadreNewRow criandolo
                {
                    dr081 = _RetACPadreNewRow(ds081, dr815.X815_CodFisC);
                }
            }
            else //ACPadre non presente, preparo DataSet e DataTable e li passo ai metodi _RetACPadreNewRow criandolo
            {
                dr081 = _RetACPadreNewRow(ds081, dr815.X815_CodFisC);
            }

            //--- Database Utilizzato
            ds082 = new ds760_082();
            tb082 = ds082._760_082;
            // The child table uses the separate condition builder, and it is loaded with false as
            // the last argument, where the parent table passes true.
            _PrepareConditionSon(ds082._760_082.TableName, out enumConditions, out strFieldName);
            ds082 = (ds760_082)_objDsContanier.Load(ds082, ds082._760_082.TableName, enumConditions, strFieldName, out drLoaded082, false);
            if (drLoaded082 != null && drLoaded082.Length != 0)
            {
                DataRow[] dv082 = ds082._760_082.Select("KeyCodFis='" + dr815.X815_CodFisF + "'");
                if (dv082 != null && dv082.Length != 0) //ACFiglio presente
                {
                    dr082 = (ds760_082._760_082Row)dv082[0];
                }
                else //ACFiglio non presente
                {
                    // A new child is linked to dr081 even when that parent is still detached and
                    // has only a freshly computed ChiaveMov.
                    dr082 = _RetACFiglioNewRow(ds082, dr815.X815_CodFisF, dr081);
                }
            }
            else //ACFiglio non presente
                dr082 = _RetACFiglioNewRow(ds082, dr815.X815_CodFisF, dr081);
            // Registry fields are written only on a newly created child row, so an existing
            // supplier keeps bridator stored personal data; only the purchase amount below is refreshed
            // on every import.
            if (dr082.RowState == DataRowState.Detached)
            {
                dr082.CodFis = dr815.X815_CodFisF;
                dr082.Cognome = dr815.X815_Cognome;
                dr082.Nome = dr815.X815_Nome;
                dr082.Sesso = dr815.X815_Sesso;
                dr082.DatNas = Tracont.DateTimeToString(dr815.X815_DatNas);
                dr082.CodComNas = dr815.X815_CodComNas;
                dr082.ComNas = dr815.X815_ComNas;
                dr082.ProNas = dr815.X815_ProNas;
                // Pads the foreign code with leading zeros to three characters, so "7" becomes
                // "007". Values of three or more characters are left unchanged.
                dr082.CodEst = dr815.X815_CodEst.PadLeft(3, '0');
            }
            // The amount is overwritten on every call, even for an existing supplier, so
            // re-importing the same supplier replaces bridator amount rather than adding to it.
            dr082.ImpAcq = Calcoli.ValLong(dr815.X815_ImpAcq.ToString());

            if (dr082.AreaUpd)
            {
                // The parent is attached before the child, so a parent created here is stored only
                // when its child is stored too.
                if (dr081.RowState == DataRowState.Detached) ds081._760_081.Add_760_081Row(dr081);
                if (dr082.RowState == DataRowState.Detached) ds082._760_082.Add_760_082Row(dr082);

                if (_drAnagragrafica760.SocEnte == 0)
                    _drQuadriCompilati760.S_RichAC = "X";
                else
                    _drQuadriCompilati760.E_RichAC = "X";

                _drQuadriCompilati760.CompRedditi = "X";
                _drQuadriCompilati760.Ricalcola760 = "X";

                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            _WriteDataChkListContab();
        }

        /// <summary>
        /// Builds a detached 081 row keyed to the current declaration (KeyDic and Sys_NumArc) and
        /// sets a new movement key.
        /// </summary>
        private ds760_081._760_081Row _RetACPadreNewRow(ds760_081 ds081, string pK_CodFis)
        {
            // Istanzia nuova RIGA
            ds760_081._760_081Row dr = ds081._760_081.New_760_081Row();

            // Dati Chiave
            dr.ChiavePadre = _drAnagragrafica760.KeyDic;
            dr.ChiaveCustom = "081";

            // Calcola Chiave Mov
            string strFiltro = string.Format("ChiavePadre='{0}' AND Sys_NumArc='{1}'", _drAnagragrafica760.KeyDic, _drAnagragrafica760.Sys_NumArc);
            // Finds the highest ChiaveMov among the loaded rows matching this declaration and
            // archive. Because the new row is not yet in the table, it is not counted.
            long lngLast = Utils.LastKeyMovFilter(ds081, strFiltro, ds081._760_081.ChiaveMovColumn.ColumnName);
            // Increments the last key and formats it to four digits: a last key of 12 gives
            // "0013".
            dr.ChiaveMov = string.Format("{0:D4}", ++lngLast);

            // Dati Chiave in numerico per velocizzare la creazione dei DataSets
            dr.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
            // int.Parse throws FormatException if KeyDic is not a plain integer string.
            dr.Sys_NumDic = int.Parse(dr.ChiavePadre);

            // Chiave riga
            dr.KeyCodFis = pK_CodFis;

            // The fiscal code fills both the lookup key and the stored CodFis.
            dr.CodFis = pK_CodFis;

            return dr;
        }
        /// <summary>
        /// Builds a detached 082 row that points to its parent through the declaration key, the
        /// custom code "081" and the parent's ChiaveMov.
        /// </summary>
        private ds760_082._760_082Row _RetACFiglioNewRow(ds760_082 ds082, string pK_CodFis, ds760_081._760_081Row dr081)
        {
            // Istanzia nuova RIGA
            ds760_082._760_082Row dr = ds082._760_082.New_760_082Row();

            // Dati Chiave
            dr.ChiavePadreDic = _drAnagragrafica760.KeyDic;
            dr.ChiavePadreCustom = "081";

            // Chiave Mov
            dr.ChiavePadreMov = dr081.ChiaveMov;

            // Dati Chiave
            dr.ChiaveCustom = "082";

            // Dati Chiave in numerico per velocizzare la creazione dei DataSets
            dr.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
            // As for the parent, this throws FormatException when KeyDic is not numeric.
            dr.Sys_NumDic = int.Parse(dr.ChiavePadreDic);

            dr.KeyCodFis = pK_CodFis;

            dr.CodFis = pK_CodFis;

            return dr;
        }
    }
}
