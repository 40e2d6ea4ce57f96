/*
 * Copies one EC source row from the temporary transfer dataset into the 760_031 row of the current
 * declaration, creating that row when none is loaded. A ColorId handler from the transfer event
 * handler is attached to the target row for the whole copy and is suspended around some groups of
 * assignments. Some fields are copied only for a newly created row under the conversion flags, and
 * some only when intQuadro is 0. TipoInsSezI is then derived from section checks on the source.
 * The row is stored and the checklist flags are set only if AreaUpd is true by then.
 */
using RALNELIA.Framework.CS.Base.Serv_Utility;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.p760.Base.Serv_Persistenza;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        /// <summary>
        /// dr must be an X812ECSoc row or the cast below throws InvalidCastException. An intQuadro
        /// of 0 enables the EC18, Marchi_EccRes and Avviam_EccRes copies; any other value leaves
        /// those target columns as they were.
        /// </summary>
        private void _QuaEC(System.Data.DataRow dr, int intQuadro)
        {
            dsTmpTraSC.X812ECSocRow drFrom = (dsTmpTraSC.X812ECSocRow)dr;
            dsTmpTraSC.X812ECSocDataTable dtFrom = _dsTmpTraSC.X812ECSoc;

            Conditions conditions;
            string strSortExpression;
            ds760_031 ds = new ds760_031();
            ds760_031._760_031DataTable dt = ds._760_031;
            // _PrepareCondition fills the filter and sort for this table. Load returns the
            // dataset, which replaces ds, and hands back the matching rows through dataRows, which
            // may be null or empty.
            _PrepareCondition(ds._760_031.TableName, out conditions, out strSortExpression);
            System.Data.DataRow[] dataRows;
            ds = (ds760_031)_objDsContanier.Load(ds, ds._760_031.TableName, conditions, strSortExpression, out dataRows, true);
            ds760_031._760_031Row drTo;
            // When nothing is loaded, a new row is built but not added to the table, so its
            // RowState is Detached. That state later decides both the one-time EccPreg copy and
            // the Add call at the end.
            if (dataRows == null || dataRows.Length == 0)
            {
                drTo = ds._760_031.New_760_031Row();
                drTo.ChiavePadre = _drAnagragrafica760.KeyDic;
                drTo.ChiaveCustom = "031";
                drTo.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
                // int.Parse throws FormatException if KeyDic is not an integer string. In that
                // case the method stops before the handler is attached or any field is copied.
                drTo.Sys_NumDic = int.Parse(drTo.ChiavePadre);
                // AreaUpd starts false on a new row. Unless it has become true by the final check,
                // the new row is never added to the table.
                drTo.AreaUpd = false;
            }
            else
                drTo = (ds760_031._760_031Row)dataRows[0];

            // The handler is attached before the first assignment so that it is in place for the
            // copied values. The method has no early return, so every run that does not throw ends
            // by removing it.
            _objTrasferimentiEventHandler.ColorId.AddEventHandler(drTo);

            // _Bar columns get what Tracont.OkBarr returns for the source value. Numeric columns
            // get what Calcoli.ValLong returns for the source value's string form, never the raw
            // source value.
            drTo.EC1_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC1_Bar);
            drTo.EC2_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC2_Bar);
            drTo.EC3_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC3_Bar);
            drTo.EC4_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC4_Bar);
            drTo.EC5_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC5_Bar);
            drTo.EC6_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC6_Bar);

            // Only a row created above is Detached; a loaded row is not. So the EccPreg fields are
            // written only when the row is first created, and an existing row keeps its stored
            // EccPreg values.
            if (drTo.RowState == System.Data.DataRowState.Detached)
            {
                // The copy runs when _bolFlagConversione is false or _bolFlagConvDaFileTelem is
                // true. For example, with _bolFlagConversione true and _bolFlagConvDaFileTelem
                // false, every EccPreg field is skipped.
                if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
                {
                    drTo.EC1_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC1_EccPreg.ToString());
                    drTo.EC2_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC2_EccPreg.ToString());
                    drTo.EC3_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC3_EccPreg.ToString());
                    drTo.EC4_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC4_EccPreg.ToString());
                    drTo.EC5_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC5_EccPreg.ToString());
                    drTo.EC6_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC6_EccPreg.ToString());
                    // EC1 to EC6 EccPreg are assigned with the handler active; from EC8 on it is
                    // suspended until the reset below.
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                    drTo.EC8_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC8_EccPreg.ToString());
                    drTo.EC9_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC9_EccPreg.ToString());
                    drTo.EC10_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC10_EccPreg.ToString());
                    drTo.EC11_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC11_EccPreg.ToString());

                    drTo.EC13_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC13_EccPreg.ToString());
                    drTo.EC14_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC14_EccPreg.ToString());
                    drTo.EC15_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC15_EccPreg.ToString());
                    drTo.EC16_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC16_EccPreg.ToString());
                    drTo.EC17_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC17_EccPreg.ToString());
                    // With intQuadro other than 0, EC18_EccPreg keeps whatever the new row was
                    // created with.
                    if (intQuadro == 0)
                    {
                        drTo.EC18_EccPreg = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC18_EccPreg.ToString());
                    }
                    // Turned back on so the EC1 to EC6 Dec assignments below happen with the
                    // handler active.
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                }
            }

            drTo.EC1_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC1_Dec.ToString());
            drTo.EC2_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC2_Dec.ToString());
            drTo.EC3_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC3_Dec.ToString());
            drTo.EC4_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC4_Dec.ToString());
            drTo.EC5_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC5_Dec.ToString());
            drTo.EC6_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC6_Dec.ToString());

            // Everything up to the matching reset is written with the handler suspended. That
            // covers Marchi_EccRes, Avviam_EccRes, the EC8 to EC11 Bar and Dec fields, and the
            // EC13 to EC18 Bar and Dec fields.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            if (intQuadro == 0)
            {
                drTo.Marchi_EccRes = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_Marchi_EccRes.ToString());
                drTo.Avviam_EccRes = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_Avviam_EccRes.ToString());
            }

            drTo.EC8_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC8_Bar);
            drTo.EC9_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC9_Bar);
            drTo.EC10_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC10_Bar);
            drTo.EC11_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC11_Bar);

            drTo.EC8_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC8_Dec.ToString());
            drTo.EC9_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC9_Dec.ToString());
            drTo.EC10_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC10_Dec.ToString());
            drTo.EC11_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC11_Dec.ToString());

            drTo.EC13_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC13_Bar);
            drTo.EC14_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC14_Bar);
            drTo.EC15_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC15_Bar);
            drTo.EC16_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC16_Bar);
            drTo.EC17_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC17_Bar);

            drTo.EC13_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC13_Dec.ToString());
            drTo.EC14_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC14_Dec.ToString());
            drTo.EC15_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC15_Dec.ToString());
            drTo.EC16_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC16_Dec.ToString());
            drTo.EC17_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC17_Dec.ToString());
            if (intQuadro == 0)
            {
                drTo.EC18_Bar = RALNELIA.Framework.CS.Base.Serv_Utility.Tracont.OkBarr(drFrom.X812_EC18_Bar);
                drTo.EC18_Dec = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC18_Dec.ToString());
            }
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            //valori civilistici
            drTo.EC1_ValCiv = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC1_ValCiv.ToString());
            // ValCiv and ValFis for EC1 to EC6 are copied with the handler active.
            drTo.EC1_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC1_ValFis.ToString());
            drTo.EC2_ValCiv = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC2_ValCiv.ToString());
            drTo.EC2_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC2_ValFis.ToString());
            drTo.EC3_ValCiv = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC3_ValCiv.ToString());
            drTo.EC3_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC3_ValFis.ToString());
            drTo.EC4_ValCiv = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC4_ValCiv.ToString());
            drTo.EC4_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC4_ValFis.ToString());
            drTo.EC5_ValCiv = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC5_ValCiv.ToString());
            drTo.EC5_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC5_ValFis.ToString());
            drTo.EC6_ValCiv = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC6_ValCiv.ToString());
            drTo.EC6_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC6_ValFis.ToString());

            // Only EC8_Man is written with the handler active. It is then suspended for EC8_ValFis
            // and every EC9 to EC11 field.
            drTo.EC8_Man = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC8_Man.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            drTo.EC8_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC8_ValFis.ToString());
            drTo.EC9_Man = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC9_Man.ToString());
            drTo.EC9_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC9_ValFis.ToString());
            drTo.EC10_Man = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC10_Man.ToString());
            drTo.EC10_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC10_ValFis.ToString());
            drTo.EC11_Man = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC11_Man.ToString());
            drTo.EC11_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC11_ValFis.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;


            // Same pattern as EC8: EC13_Man is assigned with the handler active, and the other
            // EC13 to EC18 Man and ValFis fields are written while it is suspended.
            drTo.EC13_Man = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC13_Man.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            drTo.EC13_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC13_ValFis.ToString());
            drTo.EC14_Man = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC14_Man.ToString());
            drTo.EC14_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC14_ValFis.ToString());
            drTo.EC15_Man = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC15_Man.ToString());
            drTo.EC15_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC15_ValFis.ToString());
            drTo.EC16_Man = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC16_Man.ToString());
            drTo.EC16_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC16_ValFis.ToString());
            drTo.EC17_Man = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC17_Man.ToString());
            drTo.EC17_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC17_ValFis.ToString());
            if (intQuadro == 0)
            {
                drTo.EC18_Man = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC18_Man.ToString());
                drTo.EC18_ValFis = RALNELIA.Framework.CS.Base.Serv_Utility.Calcoli.ValLong(drFrom.X812_EC18_ValFis.ToString());
            }
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

            // bolFlag only ever moves from false to true, so it ends true if any of the three
            // checks below succeeds.
            bool bolFlag = false;

            // Each check makes two Utils.CompSezione calls on the source row, each with a pair of
            // numbers, and passes if either returns true. The three checks are independent and all
            // of them are evaluated.
            if (Utils.CompSezione(_dsTmpTraSC, _dsTmpTraSC.X812ECSoc.TableName, drFrom, 10, 29) || Utils.CompSezione(_dsTmpTraSC, _dsTmpTraSC.X812ECSoc.TableName, drFrom, 60, 71))
            {
                bolFlag = true;
            }
            if (Utils.CompSezione(_dsTmpTraSC, _dsTmpTraSC.X812ECSoc.TableName, drFrom, 30, 41) || Utils.CompSezione(_dsTmpTraSC, _dsTmpTraSC.X812ECSoc.TableName, drFrom, 72, 79))
            {
                bolFlag = true;
            }
            if (Utils.CompSezione(_dsTmpTraSC, _dsTmpTraSC.X812ECSoc.TableName, drFrom, 42, 59) || Utils.CompSezione(_dsTmpTraSC, _dsTmpTraSC.X812ECSoc.TableName, drFrom, 80, 91))
            {
                bolFlag = true;
            }

            // Example: if only the second check passes, bolFlag is true and TipoInsSezI becomes 2;
            // if none passes, it becomes 0. The value is set on every run, for new and loaded rows
            // alike.
            if (bolFlag) drTo.TipoInsSezI = 2;
            else drTo.TipoInsSezI = 0;

            // Storing and checklist marking happen only when AreaUpd is true here. A new row whose
            // AreaUpd is still false is never added and is left with the local ds.
            if (drTo.AreaUpd)
            {
                // Only a new row needs adding; a loaded row already belongs to the table.
                if (drTo.RowState == System.Data.DataRowState.Detached) ds._760_031.Add_760_031Row(drTo);
                // This runs after the add, so ds already contains drTo when
                // ControllaForzaturaQuadro receives it together with the row's ForzaDati.
                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(drTo.ForzaDati, ds);
                // Sets CompRedditi and Ricalcola760 to "X" on the shared _drQuadriCompilati760 row
                // and copies _shrTipoDichiarazione into _shrmTipoDich, all before
                // _WriteChkListContab runs.
                _drQuadriCompilati760.CompRedditi = "X";
                _drQuadriCompilati760.Ricalcola760 = "X";
                _shrmTipoDich = _shrTipoDichiarazione;
                _WriteChkListContab();
            }
            // Called whether or not AreaUpd was set.
            _WriteDataChkListContab();
            // Pairs with the AddEventHandler call at the start and runs after every assignment and
            // the optional add.
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(drTo);
        }
    }
}
