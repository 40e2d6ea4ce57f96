/*
 * Reads cell values from source DataRows and returns them in a requested target type, blanking any
 * value whose column validity does not match the current declarant kind. It also builds filters
 * keyed on the current declaration, deletes one section's detail rows, and starts an external
 * import on a background task. The filter, delete, masking and message helpers all read the shared
 * _drAnagragrafica760 row, so it must point at the current declaration before they are called.
 * Masking a value also clears _bolWriteQua.
 */
using Bridator.Framework.Base.Serv_DefBase;
using RALNELIA.Framework.CS.Base.Serv_Utility;
using System;
using System.Data;
using Bridator.Framework.Base.Acda_Accesso;
using System.Runtime.InteropServices;
using Bridator.p760.Base.Serv_Persistenza;
using System.Threading.Tasks;
using Bridator.Framework.Base.Acda_AccessoBase;
using System.Windows.Forms;
using System.Reflection;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        /// <summary>
        /// The cast is applied at runtime to the dynamic result, so it succeeds only when _OkCampo
        /// returned a number, such as 0 for DBNull or for a masked field, and not the empty string.
        /// </summary>
        private int OkCampoInt(DataRow drRD, DataColumn dcRD)
        {
            return (int)_OkCampo(TypeCode.Int32, drRD, dcRD);
        }
        private long OkCampoLong(DataRow drRD, DataColumn dcRD)
        {
            return (long)_OkCampo(TypeCode.Int64, drRD, dcRD);
        }
        private decimal OkCampoDecimal(DataRow drRD, DataColumn dcRD)
        {
            return (decimal)_OkCampo(TypeCode.Decimal, drRD, dcRD);
        }
        /// <summary>
        /// Converts the value based on both the column's own type (objTypeRD) and the requested
        /// type (objTypeWR), then applies validity masking; the early returns below skip masking
        /// and leave _bolWriteQua untouched.
        /// </summary>
        private dynamic _OkCampo(TypeCode objTypeWR, DataRow drRD, DataColumn dcRD)
        {
            string strColName = dcRD.ColumnName;
            object rState = drRD[strColName];
            TypeCode objTypeRD = Type.GetTypeCode(dcRD.DataType);
            switch (objTypeRD)
            {
                // A string column is parsed with the Calcoli helper that matches the requested
                // type; for a String or DateTime request the raw text is kept.
                case TypeCode.String:
                    switch (objTypeWR)
                    {
                        case TypeCode.Int16:
                            rState = Calcoli.ValShort(rState.ToString().Trim());
                            break;
                        case TypeCode.Int32:
                            rState = Calcoli.ValInt(rState.ToString().Trim());
                            break;
                        case TypeCode.Int64:
                            rState = Calcoli.ValLong(rState.ToString().Trim());
                            break;
                        case TypeCode.Decimal:
                            rState = Calcoli.Val(rState.ToString().Trim());
                            break;
                        case TypeCode.Boolean:
                            rState = Calcoli.ValBool(rState.ToString().Trim());
                            break;
                    }
                    // A blank result here returns "" without any masking check.
                    if (rState.ToString().Trim() == "")
                        return "";
                    break;
                case TypeCode.Int16:
                case TypeCode.Int32:
                case TypeCode.Int64:
                case TypeCode.Decimal:
                    // A null numeric cell returns a boxed int 0, which the dynamic casts in the
                    // typed wrappers can still widen to long or decimal.
                    if (rState == DBNull.Value)
                        return 0;
                    break;
                case TypeCode.Boolean:
                    // The bool is passed through Tracont.OkBarr, so the value returned is OkBarr's
                    // result rather than the bool itself.
                    rState = Tracont.OkBarr((bool)rState);
                    if (rState.ToString() == "")
                        return "";
                    break;
                case TypeCode.DateTime:
                    // DBNull.ToString() is empty, so a null date returns "" before the DateTime
                    // cast is reached.
                    if (rState.ToString() == "")
                        return "";
                    rState = Tracont.DateTimeToString((DateTime)rState);
                    break;
            }
            // Only decimal columns are narrowed. Convert rounds half to even, so 2.5 becomes 2 and
            // 3.5 becomes 4, and a value outside the target range throws OverflowException.
            if (objTypeRD == TypeCode.Decimal)
            {
                if (objTypeWR != objTypeRD)
                {
                    switch (objTypeWR)
                    {
                        case TypeCode.Int16:
                            rState = Convert.ToInt16(rState);
                            break;
                        case TypeCode.Int32:
                            rState = Convert.ToInt32(rState);
                            break;
                        case TypeCode.Int64:
                            rState = Convert.ToInt64(rState);
                            break;
                    }
                }
            }
            // 27/04/2021 Gestione Abilitazioni:
            string strExtTipoValidita = dcRD.ExtendedProperties["ExtTipoValidita"].ToString();
            bool bolMascheraDati = false;

            // With SocEnte 0, only columns whose ExtTipoValidita is "1" or "3" keep their value.
            // With SocEnte 1, only "2" or "3" keep it. Any other SocEnte masks every field.
            switch (_drAnagragrafica760.SocEnte)
            {
                case 0: // Soc
                    if (strExtTipoValidita != "1" && strExtTipoValidita != "3")
                        bolMascheraDati = true;
                    break;
                case 1: // Enti
                    if (strExtTipoValidita != "2" && strExtTipoValidita != "3")
                        bolMascheraDati = true;
                    break;
                default:
                    bolMascheraDati = true;
                    break;
            }
            if (bolMascheraDati == true)
            {
                // Masking clears _bolWriteQua and replaces the value with "" or 0 according to the
                // requested type, so the wrappers can still cast a masked numeric value.
                _bolWriteQua = false;
                switch (objTypeWR)
                {
                    case TypeCode.Boolean:
                    case TypeCode.DateTime:
                    case TypeCode.String:
                        rState = "";
                        break;
                    case TypeCode.Int16:
                    case TypeCode.Int32:
                    case TypeCode.Int64:
                    case TypeCode.Decimal:
                        rState = 0;
                        break;
                }

            }
            return rState;
        }
        /// <summary>
        /// Returns the value unchanged in every case. A negative value only writes message 22 to
        /// the log, using the column's ExtDescrizioneOrg as its description. Valore must support
        /// comparison with 0 at runtime.
        /// </summary>
        private object _CheckValNeg(dynamic Valore, DataColumn dc)
        {
            if (Valore >= 0)
                return Valore;

            _Message(_swFileLog, _strCurrDich760, 22, "Q", _strCurrCodFis, _drAnagragrafica760.SocEnte.ToString(), "", dc.ExtendedProperties["ExtDescrizioneOrg"].ToString());
            return Valore;
        }
        /// <summary>
        /// Produces the same filter twice: as Conditions for the database query and as a filter
        /// string for in-memory rows. If only one is changed, the two disagree.
        /// </summary>
        private void _PrepareCondition(string strTableName, out Conditions objConditions, out string strQuery4Ds)
        {
            objConditions = new Conditions();
            objConditions.AddNewCondition("", strTableName, "ChiavePadre", " = ", _drAnagragrafica760.KeyDic);
            objConditions.AddNewCondition("AND", strTableName, "Sys_NumArc", " = ", _drAnagragrafica760.Sys_NumArc);
            strQuery4Ds = string.Format("ChiavePadre='{0}' AND Sys_NumArc='{1}'", _drAnagragrafica760.KeyDic, _drAnagragrafica760.Sys_NumArc);
        }
        /// <summary>
        /// Same as _PrepareCondition except that the parent key is matched on ChiavePadreDic
        /// instead of ChiavePadre.
        /// </summary>
        private void _PrepareConditionSon(string strTableName, out Conditions objConditions, out string strQuery4Ds)
        {
            objConditions = new Conditions();
            objConditions.AddNewCondition("", strTableName, "ChiavePadreDic", " = ", _drAnagragrafica760.KeyDic);
            objConditions.AddNewCondition("AND", strTableName, "Sys_NumArc", " = ", _drAnagragrafica760.Sys_NumArc);
            strQuery4Ds = string.Format("ChiavePadreDic='{0}' AND Sys_NumArc='{1}'", _drAnagragrafica760.KeyDic, _drAnagragrafica760.Sys_NumArc);
        }
        /// <summary>
        /// Deletes the detail rows of one section for the current declaration. intTab selects the
        /// table and bridator ChiavePadreCustom/ChiaveCustom pair. intTipoEnte is only used for 830,
        /// where 0 picks 760_050 and anything else picks 760_281.
        /// </summary>
        private void _AzzeraFigliQua(int intTab, int intTipoEnte = 0)
        {
            string strTableName = "";
            string strChiavePadreCustom = "";
            string strChiaveCustom = "";
            switch (intTab)
            {
                case 830:
                    if (intTipoEnte == 0)
                    {
                        strTableName = new ds760_050()._760_050.TableName;
                        strChiavePadreCustom = "049";
                        strChiaveCustom = "050";
                    }
                    else
                    {
                        strTableName = new ds760_281()._760_281.TableName;
                        strChiavePadreCustom = "135";
                        strChiaveCustom = "281";
                    }
                    break;
                case 831:
                    strTableName = new ds760_326()._760_326.TableName;
                    strChiavePadreCustom = "039";
                    strChiaveCustom = "326";
                    break;
                case 832:
                    strTableName = new ds760_290()._760_290.TableName;
                    strChiavePadreCustom = "040";
                    strChiaveCustom = "290";
                    break;
                case 833:
                    strTableName = new ds760_128()._760_128.TableName;
                    strChiavePadreCustom = "039";
                    strChiaveCustom = "128";
                    break;
                case 836:
                    strTableName = new ds760_470()._760_470.TableName;
                    strChiavePadreCustom = "039";
                    strChiaveCustom = "470";
                    break;
            }
            // An intTab outside the listed cases leaves the table name and both custom keys empty
            // before the DELETE is built.
            SQLHelper sqlh = new SQLHelper(0, strTableName);
            sqlh.Delete = true;
            sqlh.AddConfCampoPrincValore("", "ChiavePadreDic", SQLHelper.TipoConfronto.UGUALE, _drAnagragrafica760.KeyDic);
            sqlh.AddConfCampoPrincValore("AND ", "ChiavePadreCustom", SQLHelper.TipoConfronto.UGUALE, strChiavePadreCustom);
            sqlh.AddConfCampoPrincValore("AND ", "ChiaveCustom", SQLHelper.TipoConfronto.UGUALE, strChiaveCustom);
            sqlh.AddConfCampoPrincValore("AND ", "Sys_NumArc", SQLHelper.TipoConfronto.UGUALE, _drAnagragrafica760.Sys_NumArc);
            // Provenienza narrows the delete: 831 removes only rows with Provenienza 2, while 832,
            // 833 and 836 remove only rows with Provenienza 1. For 830 there is no Provenienza
            // filter, so rows of every origin are deleted.
            switch (intTab)
            {
                case 831:
                    sqlh.AddConfCampoPrincValore("AND ", "Provenienza", SQLHelper.TipoConfronto.UGUALE, 2);
                    break;
                case 832:
                case 833:
                case 836:
                    sqlh.AddConfCampoPrincValore("AND ", "Provenienza", SQLHelper.TipoConfronto.UGUALE, 1);
                    break;
            }
            ComandiDB comandidb = new ComandiDB();
            // The command runs against the database named by the _760_001 table, whichever table
            // strTableName refers to.
            comandidb.EseguiCommand(dsAnagrafica760._760_001.NomeDatabase, sqlh.CreateSQL());
        }
        /// <summary>
        /// Returns the created instance, or null after showing a message box when the load, type
        /// lookup or construction fails. A missing type makes GetType return null, and the
        /// resulting CreateInstance exception is caught here too.
        /// </summary>
        private object _IstanceOf(string strPathAndNameDll, string strClassName, object[] args)
        {
            Assembly cpDll = null;
            Type tpClass = null;
            object ocClass = null;
            string strNameSpace = "";
            try
            {
                cpDll = Assembly.LoadFrom(strPathAndNameDll);
                // The namespace is taken from the assembly's simple name, for example "A.B,
                // Version=..." gives "A.B", so the class must sit in a namespace equal to the
                // assembly name.
                strNameSpace = cpDll.FullName.Split(',')[0];
                tpClass = cpDll.GetType($"{strNameSpace}.{strClassName}");
                ocClass = Activator.CreateInstance(tpClass, args);
            }
            catch (Exception ex)
            {
                MessageBox.Show($"Caricamento: {strPathAndNameDll} Fallito: {ex.Message}");
            }
            finally
            {
                cpDll = null;
                tpClass = null;
            }
            return ocClass;
        }
        /// <summary>
        /// Runs the import on a thread pool thread and returns the task without waiting for it.
        /// Exceptions thrown by TraImpMini surface only through that task.
        /// </summary>
        private Task _RunTraImpMini_Async(string strPathDll, string[] aCommandLine)
        {
            Task tk = null;
            tk =   Task.Run(() =>
                 {
                     // _objDbConfig is the single constructor argument, so DoapTraImpMini needs a
                     // constructor that accepts it.
                     dynamic dynInstance = _IstanceOf(strPathDll, "DoapTraImpMini", new object[] { _objDbConfig });
                     if (dynInstance != null)
                     {
                        // aCommandLine needs at least eight entries. Slot 0 is empty, slots 1 to 4
                        // are copied, slot 5 is fixed at "1", and slot 6 takes aCommandLine[7], so
                        // entries 5 and 6 are not passed on.
                        string[] aPar = new string[] { "", aCommandLine[1], aCommandLine[2], aCommandLine[3], aCommandLine[4],"1", aCommandLine[7]};
                        // The instance handle of this class's module is passed along with the
                        // parameters. The call is resolved at runtime, so a missing TraImpMini
                        // method fails only when the task runs.
                        dynInstance.TraImpMini(aPar, Marshal.GetHINSTANCE(typeof(DoapTra760).Module));
                     }
                 });
            return tk;
        }
    }
}
