using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using RALNELIA.p740.Base.Serv_PerSysTracont;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.p740.Base.Serv_Persistenza;
using System.Data;  


namespace RALNELIA.p740.Base.Doap_Tra740
{
    public partial class DoapTra740
    {
        #region Metodi che replicano la struttura di object_Trasferimenti
        /// <summary>
        /// Casts the generic row to the X810EC source row, so a row of another type throws
        /// InvalidCastException. The steps run in a fixed order: find or create the target row,
        /// attach the handler, copy values, derive the insertion type, then save and remove the
        /// handler.
        /// </summary>
        private void _QuaEC(DataRow dr)
        {
            // SEZIONE I - ECCEDENZE DI IMPOSTA PER TASSAZIONI SEPARATE
            dsTmpTraPF.X810ECRow dsTrasferimenti_ECRow = (dsTmpTraPF.X810ECRow)dr;
            dsTmpTraPF.X810ECDataTable dsTrasferimenti_ECDataTable = _dsTmpTraPF.X810EC;

            // Creo lo schema del datasest d'accesso ai dati
            Conditions objAccessConds;
            string strAccessFilter;
            ds740_031 pds740Container = new ds740_031();

            // _PrepareCondition fills the conditions and the filter string for the 740_031 table;
            // Load then returns the filled container and, through rowsOut, the rows that match
            // them.
            _PrepareCondition(pds740Container._740_031.TableName, out objAccessConds, out strAccessFilter);
            // The returned dataset replaces the empty container, so the later Add and
            // ControllaForzaturaQuadro calls work on the loaded one.
            pds740Container = (ds740_031)_objDsContanier.Load(pds740Container, pds740Container._740_031.TableName, objAccessConds, strAccessFilter, out var rowsOut, true);

            // Controllo che l'esistenza di record conforme ai filtri 
            ds740_031._740_031Row dataRow;
            // A null result and an empty array both lead to a new row; if several rows match, only
            // the first is used.
            if (rowsOut == null || rowsOut.Length == 0)
            {
                // New_740_031Row builds a row with the table schema but does not add it, so its
                // RowState stays Detached, which the later Detached checks depend on.
                dataRow = pds740Container._740_031.New_740_031Row();
                dataRow.ChiavePadre = _drAnagragrafica740.KeyDic;
                dataRow.ChiaveCustom = "031";
                dataRow.Sys_NumArc = _drAnagragrafica740.Sys_NumArc;
                // Must follow the ChiavePadre assignment: for example, KeyDic "125" gives
                // Sys_NumDic 125, while non-numeric text makes int.Parse throw FormatException
                // before any value is copied.
                dataRow.Sys_NumDic = int.Parse(dataRow.ChiavePadre);
                // The new row starts unmarked for update; if the flag is still false at the save
                // step, the row is never added to the table.
                dataRow.AreaUpd = false;
            }
            else
            {
                // An existing record keeps bridator RowState, so the prior-year block below is skipped
                // for it and only the declared and civil/fiscal values are overwritten.
                dataRow = (ds740_031._740_031Row)rowsOut[0];
            }

            // Sequenza di smistamento valori identica a quella di object_trasferimenti (730) 
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { dataRow });

            // Le eccedenze precedenti si leggono solo se non si tratta di conversione o se si converte da file telematico
            if (dataRow.RowState == DataRowState.Detached)
            {
                // Prior-year values are copied only on a plain import or on a conversion from a
                // telematic file; a detached row filled by any other conversion keeps bridator
                // defaults.
                if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
                {
                    // Every value goes through ToString and Calcoli.ValLong so the source column
                    // is read as a long, whatever bridator type.
                    dataRow.EC1_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC1_EccPreg.ToString());
                    dataRow.EC2_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC2_EccPreg.ToString());
                    dataRow.EC3_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC3_EccPreg.ToString());
                    dataRow.EC4_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC4_EccPreg.ToString());
                    dataRow.EC5_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC5_EccPreg.ToString());
                    dataRow.EC6_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC6_EccPreg.ToString());

                    // While SuspendHandler is true, the EC8–EC11 and EC13–EC17 prior-year amounts
                    // are written without the handler reacting, unlike EC1–EC6 above.
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                    dataRow.EC8_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC8_EccPreg.ToString());
                    dataRow.EC9_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC9_EccPreg.ToString());
                    dataRow.EC10_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC10_EccPreg.ToString());
                    dataRow.EC11_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC11_EccPreg.ToString());

                    dataRow.EC13_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC13_EccPreg.ToString());
                    dataRow.EC14_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC14_EccPreg.ToString());
                    dataRow.EC15_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC15_EccPreg.ToString());
                    dataRow.EC16_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC16_EccPreg.ToString());
                    dataRow.EC17_EccPreg = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC17_EccPreg.ToString());
                    // Reset right after the group so that the declared amounts written next reach
                    // the handler again.
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                }
            }

            // DICHIARANTE
            dataRow.EC1_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC1_Dec.ToString());
            // Declared amounts are copied for both new and loaded rows, whatever the conversion
            // flags.
            dataRow.EC2_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC2_Dec.ToString());
            dataRow.EC3_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC3_Dec.ToString());
            dataRow.EC4_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC4_Dec.ToString());
            dataRow.EC5_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC5_Dec.ToString());
            dataRow.EC6_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC6_Dec.ToString());

            // Same split as the prior-year block: EC1–EC6 reach the handler, while the EC8–EC17
            // declared amounts are written with it suspended.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dataRow.EC8_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC8_Dec.ToString());
            dataRow.EC9_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC9_Dec.ToString());
            dataRow.EC10_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC10_Dec.ToString());
            dataRow.EC11_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC11_Dec.ToString());

            dataRow.EC13_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC13_Dec.ToString());
            dataRow.EC14_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC14_Dec.ToString());
            dataRow.EC15_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC15_Dec.ToString());
            dataRow.EC16_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC16_Dec.ToString());
            dataRow.EC17_Dec = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC17_Dec.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

            // Valori civili e fiscali
            dataRow.EC1_ValCiv = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC1_ValCiv.ToString());
            // EC1–EC6 each carry a civil and a fiscal value; from EC8 on, each pair is a Man value
            // and a fiscal value.
            dataRow.EC1_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC1_ValFis.ToString());
            dataRow.EC2_ValCiv = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC2_ValCiv.ToString());
            dataRow.EC2_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC2_ValFis.ToString());
            dataRow.EC3_ValCiv = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC3_ValCiv.ToString());
            dataRow.EC3_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC3_ValFis.ToString());
            dataRow.EC4_ValCiv = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC4_ValCiv.ToString());
            dataRow.EC4_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC4_ValFis.ToString());
            dataRow.EC5_ValCiv = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC5_ValCiv.ToString());
            dataRow.EC5_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC5_ValFis.ToString());
            dataRow.EC6_ValCiv = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC6_ValCiv.ToString());
            dataRow.EC6_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC6_ValFis.ToString());

            // EC8_Man is set while the handler is still active; suspension starts just after it
            // and covers the rest of the EC8–EC11 amounts.
            dataRow.EC8_Man = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC8_Man.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dataRow.EC8_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC8_ValFis.ToString());
            dataRow.EC9_Man = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC9_Man.ToString());
            dataRow.EC9_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC9_ValFis.ToString());
            dataRow.EC10_Man = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC10_Man.ToString());
            dataRow.EC10_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC10_ValFis.ToString());
            dataRow.EC11_Man = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC11_Man.ToString());
            dataRow.EC11_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC11_ValFis.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

            // As with EC8, EC13_Man reaches the handler, and the following EC13–EC17 amounts up to
            // the reset are written with it suspended.
            dataRow.EC13_Man = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC13_Man.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            dataRow.EC13_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC13_ValFis.ToString());
            dataRow.EC14_Man = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC14_Man.ToString());
            dataRow.EC14_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC14_ValFis.ToString());
            dataRow.EC15_Man = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC15_Man.ToString());
            dataRow.EC15_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC15_ValFis.ToString());
            dataRow.EC16_Man = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC16_Man.ToString());
            dataRow.EC16_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC16_ValFis.ToString());
            dataRow.EC17_Man = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC17_Man.ToString());
            dataRow.EC17_ValFis = Calcoli.ValLong(dsTrasferimenti_ECRow.X810_EC17_ValFis.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

            // The single | runs all three CompSezione calls even after one returns true. Any true
            // result sets TipoInsSezI to 2, and three false results set it to 0.
            if (Utils.CompSezione(_dsTmpTraPF, _dsTmpTraPF.X810EC.TableName, dsTrasferimenti_ECRow, 16, 39) |
                Utils.CompSezione(_dsTmpTraPF, _dsTmpTraPF.X810EC.TableName, dsTrasferimenti_ECRow, 44, 59) |
                Utils.CompSezione(_dsTmpTraPF, _dsTmpTraPF.X810EC.TableName, dsTrasferimenti_ECRow, 65, 84))
                dataRow.TipoInsSezI = 2;
            else
                dataRow.TipoInsSezI = 0;

            // Aggiorno il record se contiene informazioni valide
            if (dataRow.AreaUpd)
            {
                // A loaded row already belongs to the table, and adding it again would throw, so
                // only a new detached row is added.
                if (dataRow.RowState == DataRowState.Detached)
                    pds740Container._740_031.Add_740_031Row(dataRow);
                // Receives the row's ForzaQuadro value together with the container that now holds
                // the row.
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dataRow.ForzaQuadro, pds740Container);
                // Both markers are set only when the row was saved, flagging the section as
                // compiled and the declaration for recalculation.
                _drQuadriCompilati740.CompRedditi = "X";
                _drQuadriCompilati740.Ricalcola740 = "X";

                // The declaration type is copied into _shrmTipoDich before _WriteChkListContab
                // runs, inside the same save branch.
                _shrmTipoDich = _shrTipoDichiarazione;

                _WriteChkListContab();
            }

            // Runs whether or not the row was saved, and after _WriteChkListContab when that ran.
            _WriteDataChkListContab();

            // Tolgo la gestione dell'evento all'oggetto per evitare 
            // cascate indesiderate
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { dataRow });
        }
        #endregion
    }
}
