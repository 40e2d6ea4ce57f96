using System;
using System.Data;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Threading.Tasks;
using System.Windows.Forms;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.obbedor.Base.Serv_Persistenza;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
        private decimal OkCampoDecimal(DataRow drRD, DataColumn dcRD)
        {
            // The dynamic cast converts whatever boxed number comes back. A plain cast would need
            // an exact boxed decimal: for a DBNull decimal field the helper returns a boxed int 0,
            // which (decimal)(object) rejects, while this yields 0m.
            return (decimal)(dynamic)_OkCampo(TypeCode.Decimal, drRD, dcRD);
        }

        /// <summary>
        /// Reads a field and converts it toward the wanted type. Blank text comes back as "" and a
        /// DBNull number as 0, so the result type is not always the wanted one.
        /// </summary>
        private object _OkCampo(TypeCode objTypeWR, DataRow drRD, DataColumn dcRD)
        {
            var objWriteValue = drRD[dcRD.ColumnName];
            var objTypeRD = Type.GetTypeCode(dcRD.DataType);
            switch (objTypeRD)
            {
                case TypeCode.String:
                    switch (objTypeWR)
                    {
                        case TypeCode.Int16:
                            objWriteValue = Calcoli.ValShort(objWriteValue.ToString().Trim());
                            break;
                        case TypeCode.Int32:
                            objWriteValue = Calcoli.ValInt(objWriteValue.ToString().Trim());
                            break;
                        case TypeCode.Int64:
                            objWriteValue = Calcoli.ValLong(objWriteValue.ToString().Trim());
                            break;
                        case TypeCode.Decimal:
                            objWriteValue = Calcoli.Val(objWriteValue.ToString().Trim());
                            break;
                        case TypeCode.Boolean:
                            objWriteValue = Calcoli.ValBool(objWriteValue.ToString().Trim());
                            break;
                    }
                    // A value whose text is blank after conversion returns "" rather than a typed
                    // value.
                    if (objWriteValue.ToString().Trim() == "")
                        return "";
                    break;
                case TypeCode.Int16:
                case TypeCode.Int32:
                case TypeCode.Int64:
                case TypeCode.Decimal:
                    // A DBNull numeric field returns int 0 whatever type was asked for.
                    if (objWriteValue == DBNull.Value)
                        return 0;
                    break;
                case TypeCode.Boolean:
                    objWriteValue = Tracont.OkBarr((bool)objWriteValue);
                    if (objWriteValue.ToString() == "")
                        return "";
                    break;
                case TypeCode.DateTime:
                    if (objWriteValue.ToString() == "")
                        return "";
                    objWriteValue = Tracont.DateTimeToString((DateTime)objWriteValue);
                    break;
                default:
                    break;
            }

            // Only decimal columns are narrowed to integer types. Convert rounds to the nearest
            // even value, so 2.5 gives 2 and 3.5 gives 4, and a value out of range throws
            // OverflowException.
            if (objTypeRD == TypeCode.Decimal) //facciamo il ciclo se il campo è decimale
            {
                if (objTypeWR != objTypeRD)
                {
                    switch (objTypeWR)
                    {
                        case TypeCode.Int16:
                            objWriteValue = Convert.ToInt16(objWriteValue);
                            break;
                        case TypeCode.Int32:
                            objWriteValue = Convert.ToInt32(objWriteValue);
                            break;
                        case TypeCode.Int64:
                            objWriteValue = Convert.ToInt64(objWriteValue);
                            break;
                    }
                }
            }

            return objWriteValue;
        }

        private object _CheckValNeg(object Valore, DataColumn dc)
        {
            // A negative value is only logged; it is still returned unchanged.
            if ((dynamic)Valore >= 0)
                return Valore;
            else
            {
                //il valore non può essere negativo
                _Message(_swFileLog, _strCurrDich750, 22, "Q", _strCurrCodFis, dc.ExtendedProperties["ExtDescrizioneOrg"].ToString());
                return Valore;
            }

        }

        private void _PrepareCondition(string strTableName, out Conditions objConditions, out string strQuery4Ds)
        {
            objConditions = new Conditions();

            // The same return key is built twice, once for the database and once as a text filter
            // in strQuery4Ds. Both must name the same columns and values.
            objConditions.AddNewCondition("", strTableName, "ChiavePadre", " = ", _drAnagragrafica750.KeyDic);
            objConditions.AddNewCondition("AND", strTableName, "Sys_NumArc", " = ", _drAnagragrafica750.Sys_NumArc);
            strQuery4Ds = string.Format("ChiavePadre='{0}' AND Sys_NumArc='{1}'", _drAnagragrafica750.KeyDic, _drAnagragrafica750.Sys_NumArc);
        }

        private void _PrepareConditionSon(string strTableName, out Conditions objConditions, out string strQuery4Ds)
        {
            objConditions = new Conditions();

            // Child tables link to the return through ChiavePadreDic instead of ChiavePadre.
            objConditions.AddNewCondition("", strTableName, "ChiavePadreDic", " = ", _drAnagragrafica750.KeyDic);
            objConditions.AddNewCondition("AND", strTableName, "Sys_NumArc", " = ", _drAnagragrafica750.Sys_NumArc);
            strQuery4Ds = $"ChiavePadreDic='{_drAnagragrafica750.KeyDic}' AND Sys_NumArc='{_drAnagragrafica750.Sys_NumArc}'";
        }
        //MI ASSICURO DELLA CANCELLAZIONE DI EVENTUALI FIGLI PER GARANTIRE LA CORRETTEZZA DELLA PRIMA INSERIMENTO
        //04 - 290
        private void _AzzeraFigliQua(int intTab, int intTipoEnte = 0)
        {
            string strTab = "";
            string strCodEnt = "";
            string strProv = "";

            // Case 816 sets the child table and bridator fixed parent and custom keys, "040" and "290".
            switch (intTab)
            {
                case 816://azzeria figli 04/290 del qudro 816
                    strTab = new DataSet290()._750_290.TableName;
                    strCodEnt = "040";
                    strProv = "290";
                    break;
            }
            SQLHelper objSQLHelper = new SQLHelper(0, strTab);
            objSQLHelper.Delete = true;
            objSQLHelper.AddConfCampoPrincValore("", "ChiavePadreDic", SQLHelper.TipoConfronto.DI_UGUALE, _drAnagragrafica750.KeyDic);
            objSQLHelper.AddConfCampoPrincValore("AND ", "ChiavePadreCustom", SQLHelper.TipoConfronto.DI_UGUALE, strCodEnt);
            objSQLHelper.AddConfCampoPrincValore("AND ", "ChiaveCustom", SQLHelper.TipoConfronto.DI_UGUALE, strProv);
            objSQLHelper.AddConfCampoPrincValore("AND ", "Sys_NumArc", SQLHelper.TipoConfronto.DI_UGUALE, _drAnagragrafica750.Sys_NumArc);
            switch (intTab)
            {
                case 816:
                    // Provenienza = 2 limits the delete to rows of that origin, so other rows of
                    // the same return stay.
                    objSQLHelper.AddConfCampoPrincValore("AND ", "Provenienza", SQLHelper.TipoConfronto.DI_UGUALE, 2);
                    break;
            }
            ComandiDB objComandiDB = new ComandiDB();
            objComandiDB.EseguiCommand(dsAnagrafica750._750_001.NomeDatabase, objSQLHelper.CreateSQL());
        }

        private object _IstanceOf(string strPathAndNameDll, string strClassName, object[] args)
        {
            Assembly objAssembly = null;
            Type objTypeClass = null;
            object objClass = null;
            string strNameSpace = "";
            try
            {
                objAssembly = Assembly.LoadFrom(strPathAndNameDll);
                // The namespace is the assembly's simple name, the text before the first comma.
                // For "Foo.Bar, Version=..." the type looked up is "Foo.Bar.DoapTraImpMini".
                strNameSpace = objAssembly.FullName.Split(new Char[] { ',' })[0];
                objTypeClass = objAssembly.GetType(strNameSpace + "." + strClassName);
                objClass = Activator.CreateInstance(objTypeClass, args);
            }
            catch (Exception exError)
            {
                // On any failure the message is shown and null is returned, so callers must check
                // for null.
                MessageBox.Show("Caricamento: " + strPathAndNameDll + " Fallito: " + exError.Message);
            }
            finally
            {
                objAssembly = null;
                objTypeClass = null;
            }
            return objClass;
        }

        private Task _RunTraImpMini_Async(string strPathDll, string[] aCommandLine)
        {
            Task taskImpMini = null;
            taskImpMini = Task.Run(() =>
            {
                //Verifica se esiste il progetto
                dynamic oCall = _IstanceOf(strPathDll, "DoapTraImpMini", new object[] { _objDbConfig });
                // Null means the library or class could not be loaded, and the task ends without
                // work.
                if (!(oCall != null))
                    return;
                //In questo modo faccio una chiamata asincrona e senza la form di MessageImportLog
                string[] arrArgs = { "", aCommandLine[1], aCommandLine[2], aCommandLine[3], aCommandLine[4], "1", aCommandLine[7] };
                oCall.TraImpMini(arrArgs, Marshal.GetHINSTANCE(typeof(DoapTra750).Module));
            });
            return taskImpMini;
        }

    }
}
