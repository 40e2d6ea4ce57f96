using RALNELIA.Framework.CS.Base.Serv_Report;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using RALNELIA.obbedor.Base.Doap_Tra750.STM;
using RALNELIA.obbedor.Base.Serv_PerSysTracont;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_Utility;
using Bridator.obbedor.Base.Serv_DefBase;
using Bridator.obbedor.Base.Serv_Persistenza;
using System.Data;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
        #region Private Fields

        private TrasferimentiEventHandler _objTrasferimentiEventHandler;

        private dsTmpTraSP _dsTmpTraSP;

        private dsAnagrafica750._750_001Row _drAnagragrafica750;

        private dsAnagrafica750._750_088Row _drQuadriCompilati750;

        private bool _bolFlagConversione;

        private bool _bolFlagConvDaFileTelem;

        private int _intFlagQuadroChiuso;

        private short _shrTipoDichiarazione;

        private short _shrmTipoDich;

        private DSContainer _objDsContanier;
        #endregion Private Fields

        #region Private Methods

        private void _QuaEC(DataRow dr)
        {
            dsTmpTraSP.X810ECRow _drX810EC = (dsTmpTraSP.X810ECRow)dr;
            dsTmpTraSP.X810ECDataTable _dtX810EC = _dsTmpTraSP.X810EC;
            Conditions _conCondFilter;
            string _strFilterSql;

            ds750_031 _dsQuaEC750_031 = new ds750_031();
            ds750_031._750_031DataTable _dtQuaEC750_031 = _dsQuaEC750_031._750_031;
            _PrepareCondition(_dsQuaEC750_031._750_031.TableName, out _conCondFilter, out _strFilterSql);

            DataRow[] _drQuaEC750_031;
            // Load reports the matching rows through the out array and returns the data set that
            // holds them. The row taken below comes from that returned set.
            _dsQuaEC750_031 = (ds750_031)_objDsContanier.Load(_dsQuaEC750_031, _dsQuaEC750_031._750_031.TableName, _conCondFilter, _strFilterSql, out _drQuaEC750_031, true);

            ds750_031._750_031Row _drQuaEC750Row;
            // Neither a null result nor an empty one is an error. In both cases a fresh section
            // record is built, keyed to the current return.
            if (_drQuaEC750_031 == null || !(_drQuaEC750_031.Length > 0))
            {
                _drQuaEC750Row = _dsQuaEC750_031._750_031.New_750_031Row();
                _drQuaEC750Row.ChiavePadre = _drAnagragrafica750.KeyDic;
                // The custom key matches the section table number, 031.
                _drQuaEC750Row.ChiaveCustom = "031";
                _drQuaEC750Row.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                // Sys_NumDic is parsed from KeyDic, so a non-numeric key throws FormatException
                // here.
                _drQuaEC750Row.Sys_NumDic = int.Parse(_drQuaEC750Row.ChiavePadre);
                _drQuaEC750Row.AreaUpd = false;
            }
            else
            {
                _drQuaEC750Row = (ds750_031._750_031Row)_drQuaEC750_031[0];
            }

            _objTrasferimentiEventHandler.ColorId.AddEventHandler(_drQuaEC750Row);
            // From here on, SuspendHandler is toggled around groups of assignments. Fields set
            // while it is false go through the ColorId handler attached to this row; fields set
            // while it is true bypass it. Keep each assignment in bridator current group, or the
            // handler will run for different fields.
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            _drQuaEC750Row.EC1_Bar = Tracont.OkBarr(_drX810EC.X810_EC1_Bar);
            _drQuaEC750Row.EC2_Bar = Tracont.OkBarr(_drX810EC.X810_EC2_Bar);
            _drQuaEC750Row.EC3_Bar = Tracont.OkBarr(_drX810EC.X810_EC3_Bar);
            _drQuaEC750Row.EC4_Bar = Tracont.OkBarr(_drX810EC.X810_EC4_Bar);
            _drQuaEC750Row.EC5_Bar = Tracont.OkBarr(_drX810EC.X810_EC5_Bar);
            _drQuaEC750Row.EC6_Bar = Tracont.OkBarr(_drX810EC.X810_EC6_Bar);

            // A Detached row was created above rather than loaded, so the prior-period excess
            // fields (EccPreg) are filled only for a new record. An existing record keeps bridator
            // stored values.
            if (_drQuaEC750Row.RowState == DataRowState.Detached)
            {
                // Also required: this is not a conversion, or it is a conversion from a telematic
                // file. Any other conversion leaves the EccPreg fields at their defaults.
                if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
                {
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                    _drQuaEC750Row.EC1_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC1_EccPreg.ToString());
                    _drQuaEC750Row.EC2_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC2_EccPreg.ToString());
                    _drQuaEC750Row.EC3_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC3_EccPreg.ToString());
                    _drQuaEC750Row.EC4_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC4_EccPreg.ToString());
                    _drQuaEC750Row.EC5_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC5_EccPreg.ToString());
                    _drQuaEC750Row.EC6_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC6_EccPreg.ToString());
                    // EC8 to EC18 EccPreg are set with the handler suspended, unlike EC1 to EC6.
                    // The handler is re-enabled right after, so the block leaves it off.
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
                    _drQuaEC750Row.EC8_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC8_EccPreg.ToString());
                    _drQuaEC750Row.EC9_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC9_EccPreg.ToString());
                    _drQuaEC750Row.EC10_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC10_EccPreg.ToString());
                    _drQuaEC750Row.EC11_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC11_EccPreg.ToString());
                    _drQuaEC750Row.EC13_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC13_EccPreg.ToString());
                    _drQuaEC750Row.EC14_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC14_EccPreg.ToString());
                    _drQuaEC750Row.EC15_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC15_EccPreg.ToString());
                    _drQuaEC750Row.EC16_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC16_EccPreg.ToString());
                    _drQuaEC750Row.EC17_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC17_EccPreg.ToString());
                    _drQuaEC750Row.EC18_EccPreg = Calcoli.ValLong(_drX810EC.X810_EC18_EccPreg.ToString());
                    _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
                }
            }

            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            _drQuaEC750Row.EC1_Dec = Calcoli.ValLong(_drX810EC.X810_EC1_Dec.ToString());
            _drQuaEC750Row.EC2_Dec = Calcoli.ValLong(_drX810EC.X810_EC2_Dec.ToString());
            _drQuaEC750Row.EC3_Dec = Calcoli.ValLong(_drX810EC.X810_EC3_Dec.ToString());
            _drQuaEC750Row.EC4_Dec = Calcoli.ValLong(_drX810EC.X810_EC4_Dec.ToString());
            _drQuaEC750Row.EC5_Dec = Calcoli.ValLong(_drX810EC.X810_EC5_Dec.ToString());
            _drQuaEC750Row.EC6_Dec = Calcoli.ValLong(_drX810EC.X810_EC6_Dec.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            _drQuaEC750Row.EC4_EccResMarchi = Calcoli.ValLong(_drX810EC.X810_EC4_EccResMarchi.ToString());
            _drQuaEC750Row.EC6_EccResMarchi = Calcoli.ValLong(_drX810EC.X810_EC6_EccResMarchi.ToString());
            _drQuaEC750Row.EC8_Bar = Tracont.OkBarr(_drX810EC.X810_EC8_Bar);
            _drQuaEC750Row.EC9_Bar = Tracont.OkBarr(_drX810EC.X810_EC9_Bar);
            _drQuaEC750Row.EC10_Bar = Tracont.OkBarr(_drX810EC.X810_EC10_Bar);
            _drQuaEC750Row.EC11_Bar = Tracont.OkBarr(_drX810EC.X810_EC11_Bar);
            _drQuaEC750Row.EC8_Dec = Calcoli.ValLong(_drX810EC.X810_EC8_Dec.ToString());
            _drQuaEC750Row.EC9_Dec = Calcoli.ValLong(_drX810EC.X810_EC9_Dec.ToString());
            _drQuaEC750Row.EC10_Dec = Calcoli.ValLong(_drX810EC.X810_EC10_Dec.ToString());
            _drQuaEC750Row.EC11_Dec = Calcoli.ValLong(_drX810EC.X810_EC11_Dec.ToString());
            _drQuaEC750Row.EC13_Bar = Tracont.OkBarr(_drX810EC.X810_EC13_Bar);
            _drQuaEC750Row.EC14_Bar = Tracont.OkBarr(_drX810EC.X810_EC14_Bar);
            _drQuaEC750Row.EC15_Bar = Tracont.OkBarr(_drX810EC.X810_EC15_Bar);
            _drQuaEC750Row.EC16_Bar = Tracont.OkBarr(_drX810EC.X810_EC16_Bar);
            _drQuaEC750Row.EC17_Bar = Tracont.OkBarr(_drX810EC.X810_EC17_Bar);
            _drQuaEC750Row.EC18_Bar = Tracont.OkBarr(_drX810EC.X810_EC18_Bar);
            _drQuaEC750Row.EC13_Dec = Calcoli.ValLong(_drX810EC.X810_EC13_Dec.ToString());
            _drQuaEC750Row.EC14_Dec = Calcoli.ValLong(_drX810EC.X810_EC14_Dec.ToString());
            _drQuaEC750Row.EC15_Dec = Calcoli.ValLong(_drX810EC.X810_EC15_Dec.ToString());
            _drQuaEC750Row.EC16_Dec = Calcoli.ValLong(_drX810EC.X810_EC16_Dec.ToString());
            _drQuaEC750Row.EC17_Dec = Calcoli.ValLong(_drX810EC.X810_EC17_Dec.ToString());
            _drQuaEC750Row.EC18_Dec = Calcoli.ValLong(_drX810EC.X810_EC18_Dec.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

            _drQuaEC750Row.EC1_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC1_ValCiv.ToString());
            _drQuaEC750Row.EC1_ValFis = Calcoli.ValLong(_drX810EC.X810_EC1_ValFis.ToString());
            _drQuaEC750Row.EC2_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC2_ValCiv.ToString());
            _drQuaEC750Row.EC2_ValFis = Calcoli.ValLong(_drX810EC.X810_EC2_ValFis.ToString());
            _drQuaEC750Row.EC3_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC3_ValCiv.ToString());
            _drQuaEC750Row.EC3_ValFis = Calcoli.ValLong(_drX810EC.X810_EC3_ValFis.ToString());
            _drQuaEC750Row.EC4_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC4_ValCiv.ToString());
            _drQuaEC750Row.EC4_ValFis = Calcoli.ValLong(_drX810EC.X810_EC4_ValFis.ToString());
            _drQuaEC750Row.EC5_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC5_ValCiv.ToString());
            _drQuaEC750Row.EC5_ValFis = Calcoli.ValLong(_drX810EC.X810_EC5_ValFis.ToString());
            _drQuaEC750Row.EC6_ValCiv = Calcoli.ValLong(_drX810EC.X810_EC6_ValCiv.ToString());
            _drQuaEC750Row.EC6_ValFis = Calcoli.ValLong(_drX810EC.X810_EC6_ValFis.ToString());
            _drQuaEC750Row.EC8_Man = Calcoli.ValLong(_drX810EC.X810_EC8_Man.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            _drQuaEC750Row.EC8_ValFis = Calcoli.ValLong(_drX810EC.X810_EC8_ValFis.ToString());
            _drQuaEC750Row.EC9_Man = Calcoli.ValLong(_drX810EC.X810_EC9_Man.ToString());
            _drQuaEC750Row.EC9_ValFis = Calcoli.ValLong(_drX810EC.X810_EC9_ValFis.ToString());
            _drQuaEC750Row.EC10_Man = Calcoli.ValLong(_drX810EC.X810_EC10_Man.ToString());
            _drQuaEC750Row.EC10_ValFis = Calcoli.ValLong(_drX810EC.X810_EC10_ValFis.ToString());
            _drQuaEC750Row.EC11_Man = Calcoli.ValLong(_drX810EC.X810_EC11_Man.ToString());
            _drQuaEC750Row.EC11_ValFis = Calcoli.ValLong(_drX810EC.X810_EC11_ValFis.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
            _drQuaEC750Row.EC13_Man = Calcoli.ValLong(_drX810EC.X810_EC13_Man.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
            _drQuaEC750Row.EC13_ValFis = Calcoli.ValLong(_drX810EC.X810_EC13_ValFis.ToString());
            _drQuaEC750Row.EC14_Man = Calcoli.ValLong(_drX810EC.X810_EC14_Man.ToString());
            _drQuaEC750Row.EC14_ValFis = Calcoli.ValLong(_drX810EC.X810_EC14_ValFis.ToString());
            _drQuaEC750Row.EC15_Man = Calcoli.ValLong(_drX810EC.X810_EC15_Man.ToString());
            _drQuaEC750Row.EC15_ValFis = Calcoli.ValLong(_drX810EC.X810_EC15_ValFis.ToString());
            _drQuaEC750Row.EC16_Man = Calcoli.ValLong(_drX810EC.X810_EC16_Man.ToString());
            _drQuaEC750Row.EC16_ValFis = Calcoli.ValLong(_drX810EC.X810_EC16_ValFis.ToString());
            _drQuaEC750Row.EC17_Man = Calcoli.ValLong(_drX810EC.X810_EC17_Man.ToString());
            _drQuaEC750Row.EC17_ValFis = Calcoli.ValLong(_drX810EC.X810_EC17_ValFis.ToString());
            _drQuaEC750Row.EC18_Man = Calcoli.ValLong(_drX810EC.X810_EC18_Man.ToString());
            _drQuaEC750Row.EC18_ValFis = Calcoli.ValLong(_drX810EC.X810_EC18_ValFis.ToString());
            _objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

            bool _bSezEC = false;
            if (Utils.CompSezione(_dsTmpTraSP, _dsTmpTraSP.X810EC.TableName, _drX810EC, 10, 41))
                _bSezEC = true;

            if (Utils.CompSezione(_dsTmpTraSP, _dsTmpTraSP.X810EC.TableName, _drX810EC, 42, 61))
                _bSezEC = true;

            if (Utils.CompSezione(_dsTmpTraSP, _dsTmpTraSP.X810EC.TableName, _drX810EC, 62, 91))
                _bSezEC = true;

            if (_bSezEC)
                _drQuaEC750Row.TipoInsSezI = 2;
            else
                _drQuaEC750Row.TipoInsSezI = 0;

            // AreaUpd starts false on a new row, so it is true here only if it was set during the
            // assignments above. When it stays false, a new row is never added to the table and
            // the return is not flagged for recalculation.
            if (_drQuaEC750Row.AreaUpd)
            {
                // A loaded row is already in the table. Only a newly created one has to be added,
                // and adding it twice would throw.
                if (_drQuaEC750Row.RowState == DataRowState.Detached)
                    _dsQuaEC750_031._750_031.Add_750_031Row(_drQuaEC750Row);

                _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(_drQuaEC750Row.ForzaQuadro, _dsQuaEC750_031);

                _drQuadriCompilati750.CompRedd = "X";
                _drQuadriCompilati750.Ricalcola750 = "X";

                // Records the return type for the checklist write that follows.
                _shrmTipoDich = _shrTipoDichiarazione;

                _WriteChkListContab();
            }

            // Runs whether or not the section was updated, so the checklist data is refreshed even
            // when nothing changed.
            _WriteDataChkListContab();
            // Detaches the handler added at the start. Every call adds and removes exactly one
            // handler on the row.
            _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(_drQuaEC750Row);
        }
        /// <summary>
        /// strBil and strProsp are passed unchanged to the RF and RS writers. The section 072
        /// record and the section 007 record are each loaded or created, with the same pattern as
        /// _QuaEC.
        /// </summary>
        private void _QuaRF(DataRow dr, string strBil, string strProsp)
        {
            Conditions _conCondFilter = new Conditions();
            string _strFilterSql;

            dsTmpTraSP.X802RFRow _drX802RF = (dsTmpTraSP.X802RFRow)dr;
            dsTmpTraSP.X802RFDataTable _dtX802RF = _dsTmpTraSP.X802RF;

            ds750_072 _dsQuaRF750_072 = new ds750_072();
            ds750_072._750_072DataTable _dtQuaRF750_072 = _dsQuaRF750_072._750_072;
            _PrepareCondition(_dsQuaRF750_072._750_072.TableName, out _conCondFilter, out _strFilterSql);

            DataRow[] _drQuaRF750_072;
            _dsQuaRF750_072 = (ds750_072)_objDsContanier.Load(_dsQuaRF750_072, _dsQuaRF750_072._750_072.TableName, _conCondFilter, _strFilterSql, out _drQuaRF750_072, true);

            ds750_072._750_072Row _drQuaRF750Row;
            // When no record exists, one is created with AreaUpd false and ChiavePadre taken from
            // the return's KeyDic.
            if (_drQuaRF750_072 == null || !(_drQuaRF750_072.Length > 0))
            {
                _drQuaRF750Row = _dsQuaRF750_072._750_072.New_750_072Row();
                _drQuaRF750Row.ChiavePadre = _drAnagragrafica750.KeyDic;
                _drQuaRF750Row.ChiaveCustom = "072";
                _drQuaRF750Row.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                // int.Parse throws when KeyDic is not numeric.
                _drQuaRF750Row.Sys_NumDic = int.Parse(_drQuaRF750Row.ChiavePadre);
                _drQuaRF750Row.AreaUpd = false;
            }
            else
                _drQuaRF750Row = (ds750_072._750_072Row)_drQuaRF750_072[0];

            // A closed section stops the transfer: flag 13 is recorded and the method returns. In
            // that case section 007 is not loaded, nothing is written, and the checklist data is
            // not refreshed.
            if (_drQuaRF750Row.QuadroChiuso == "X")
            {
                _intFlagQuadroChiuso = 13;
                return;
            }

            ds750_007 _dsQuaRF750_007 = null;
            _dsQuaRF750_007 = new ds750_007();

            ds750_007._750_007Row _drQuaRF750_007Row = null;
            _dsQuaRF750_007 = new ds750_007();
            ds750_007._750_007DataTable _dtQuaRF750_007 = _dsQuaRF750_007._750_007;
            _PrepareCondition(_dsQuaRF750_007._750_007.TableName, out _conCondFilter, out _strFilterSql);

            DataRow[] _drQuaRF750_007;
            _dsQuaRF750_007 = (ds750_007)_objDsContanier.Load(_dsQuaRF750_007, _dsQuaRF750_007._750_007.TableName, _conCondFilter, _strFilterSql, out _drQuaRF750_007, true);

            // Section 007 follows the same rule as 072: it uses the existing record if one is
            // loaded, and otherwise a new detached one.
            if (_drQuaRF750_007 == null || !(_drQuaRF750_007.Length > 0))
            {
                _drQuaRF750_007Row = _dsQuaRF750_007._750_007.New_750_007Row();
                _drQuaRF750_007Row.ChiavePadre = _drAnagragrafica750.KeyDic;
                _drQuaRF750_007Row.ChiaveCustom = "007";
                _drQuaRF750_007Row.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                _drQuaRF750_007Row.Sys_NumDic = int.Parse(_drQuaRF750_007Row.ChiavePadre);
                _drQuaRF750_007Row.AreaUpd = false;
            }
            else
                _drQuaRF750_007Row = (ds750_007._750_007Row)_drQuaRF750_007[0];

            // RF is written before RS, and both receive the same 007 row. Whatever RF writes to
            // that row is already present when RS runs.
            _WriteRF(_dsQuaRF750_072, _dsQuaRF750_007, _drQuaRF750Row, _drQuaRF750_007Row, _drX802RF, _dtX802RF, strBil, strProsp);

            _WriteRS(_dsQuaRF750_007, _drQuaRF750_007Row, _drX802RF, _dtX802RF, strBil, strProsp);

            // These two writers receive only the 072 section and the source export row.
            _ErogazioniLiberali(_dsQuaRF750_072, _drQuaRF750Row, _drX802RF, _dtX802RF);
            _AltriDatiContabiliStudi(_dsQuaRF750_072, _drQuaRF750Row, _drX802RF, _dtX802RF);

            // The checklist data is refreshed only on the non-closed path.
            _WriteDataChkListContab();
        }
        #endregion Private Methods
    }
}
