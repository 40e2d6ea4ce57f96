/*
 * Data model for one billing entity: every setter stores its value and raises OnPropertyChanged
 * with the property's own name. It also implements IDataErrorInfo. Error always returns null, so
 * only the per-column indexer reports problems. The view-model sets IdStrutturaRicettiva on new
 * entities so that this check passes.
 */
using Libreria;
using System;

namespace EntitaAddebito.Model
{
    public class EntitaAddebito:ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        #region Autonotify
        /// <summary>
        /// Id is the key that CancellaEntitaAddebito checks against the provider before a delete.
        /// </summary>
        private Int32 id; public Int32 Id { get { return id; } set { id = value;  OnPropertyChanged("Id"); } }
        private Int32? idstrutturaricettiva; public Int32? IdStrutturaRicettiva { get { return idstrutturaricettiva; } set { idstrutturaricettiva = value; OnPropertyChanged("IdStrutturaRicettiva"); } }
        private String descrizione; public String Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        /// <summary>
        /// DataInizio and DataFine are non-nullable here, and AggiornaEntitaAddebito requires
        /// DataInizio to be no later than DataFine.
        /// </summary>
        private DateTime datainizio; public DateTime DataInizio { get { return datainizio; } set { datainizio = value; OnPropertyChanged("DataInizio"); } }
        private DateTime datafine; public DateTime DataFine { get { return datafine; } set { datafine = value; OnPropertyChanged("DataFine"); } }
        private Int32? idanagraficareferente; public Int32? IdAnagraficaReferente { get { return idanagraficareferente; } set { idanagraficareferente = value; OnPropertyChanged("IdAnagraficaReferente"); } }
        private String descrizionereferente; public String DescrizioneReferente { get { return descrizionereferente; } set { descrizionereferente = value; OnPropertyChanged("DescrizioneReferente"); } }
        private Int32? idclifor; public Int32? IdClifor { get { return idclifor; } set { idclifor = value; OnPropertyChanged("IdClifor"); } }
        private String descrizioneagenzia; public String DescrizioneAgenzia { get { return descrizioneagenzia; } set { descrizioneagenzia = value; OnPropertyChanged("DescrizioneAgenzia"); } }
        private Boolean? swescludiproduzione; public Boolean? swEscludiProduzione { get { return swescludiproduzione; } set { swescludiproduzione = value; OnPropertyChanged("swEscludiProduzione"); } }
        private Int32? idcanale; public Int32? IdCanale { get { return idcanale; } set { idcanale = value; OnPropertyChanged("IdCanale"); } }
        public string Error { get { return null; } }
        #endregion

        /// <summary>
        /// Each call resets IsValid and then recomputes it from IdStrutturaRicettiva alone. Any
        /// column read therefore updates the whole-record flag. The error text, however, is
        /// returned only for the IdStrutturaRicettiva column. Example: with IdStrutturaRicettiva =
        /// 0, asking for "Descrizione" returns null but leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string CampoObbligatorio = "Campo obbligatorio";
                string Error = null;

                // A null IdStrutturaRicettiva does not equal 0 under nullable comparison, so only
                // an explicit 0 counts as missing.
                if (IdStrutturaRicettiva == 0)
                {
                    IsValid = false;
                    if (columnName == "IdStrutturaRicettiva") Error = CampoObbligatorio;
                }
                return Error;

            }
        }
    }
}
