/*
 * Models one fixed-asset record as a set of properties. Each setter stores the value and then
 * passes the property's own name to OnPropertyChanged from ZENRELORModel. Validation runs through
 * the IDataErrorInfo indexer. On every call it re-checks all required fields, rewrites the
 * inherited IsValid flag for the whole record, and returns a message only for the field asked
 * about. The constructor pre-fills TipoCespite, so a new record starts with that required field
 * already set. The movement list and the totals object are assigned from outside and are plain
 * references with change notification.
 */
using Libreria;
using System;
using System.ComponentModel;
using System.Collections.ObjectModel;

namespace Primanota.Model
{
    /// <summary>
    /// Registry record of one fixed asset. It holds bridator movements and totals, and requires
    /// IdAttivita, CodiceCespite, TipoCespite, Descrizione and IdVoce.
    /// </summary>
    public class Cespitianagrafica : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Each backing field mirrors one public property and is written only through that
        /// property, so a notification goes with every change made through the public API.
        /// </summary>
        private int id;
        private int idattivita;
        private string codicecespite;
        private string tipocespite;
        private string descrizione;
        private string descrizioneaggiuntiva;
        private string matricola;
        private int idvoce;
        /// <summary>
        /// The sw-prefixed flags are nullable, so each one has three states: null, true and false.
        /// None of them is checked by the indexer.
        /// </summary>
        private bool? swmanutenzione;
        private bool? swaliquotaridotta;
        private decimal? percentualeindetraibilita;
        private decimal? valoremaxdetraibile;
        private string beneminore516;
        private bool? swchiuso;
        private int? idcommessa;
        private int? idcantiere;
        private int? idcentrocosto;
        private int? idprimanota;
        private bool? swbenenonutilizzato;
        private bool? swcalcolosuperiper;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdAttivita { get { return idattivita; } set { idattivita = value; OnPropertyChanged("IdAttivita"); } }
        /// <summary>
        /// The attribute declares 20 as this field's length; the indexer tests only for null or
        /// empty text, never for length.
        /// </summary>
        [LunghezzaMax(20)]
        public string CodiceCespite { get { return codicecespite; } set { codicecespite = value; OnPropertyChanged("CodiceCespite"); } }
        [LunghezzaMax(2)]
        public string TipoCespite { get { return tipocespite; } set { tipocespite = value; OnPropertyChanged("TipoCespite"); } }
        [LunghezzaMax(100)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        [LunghezzaMax(999)]
        public string DescrizioneAggiuntiva { get { return descrizioneaggiuntiva; } set { descrizioneaggiuntiva = value; OnPropertyChanged("DescrizioneAggiuntiva"); } }
        [LunghezzaMax(20)]
        public string Matricola { get { return matricola; } set { matricola = value; OnPropertyChanged("Matricola"); } }

        public int IdVoce { get { return idvoce; } set { idvoce = value; OnPropertyChanged("IdVoce"); } }
        public bool? swManutenzione { get { return swmanutenzione; } set { swmanutenzione = value; OnPropertyChanged("swManutenzione"); } }
        public bool? swAliquotaRidotta { get { return swaliquotaridotta; } set { swaliquotaridotta = value; OnPropertyChanged("swAliquotaRidotta"); } }
        /// <summary>
        /// Declared with three integer and two decimal digits, for example 100.00. The value may
        /// stay null, and the indexer never inspects it.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualeIndetraibilita { get { return percentualeindetraibilita; } set { percentualeindetraibilita = value; OnPropertyChanged("PercentualeIndetraibilita"); } }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ValoreMaxDetraibile { get { return valoremaxdetraibile; } set { valoremaxdetraibile = value; OnPropertyChanged("ValoreMaxDetraibile"); } }
        /// <summary>
        /// A single-character text field. It is optional for validation, unlike TipoCespite.
        /// </summary>
        [LunghezzaMax(1)]
        public string BeneMinore516 { get { return beneminore516; } set { beneminore516 = value; OnPropertyChanged("BeneMinore516"); } }
        public bool? swChiuso { get { return swchiuso; } set { swchiuso = value; OnPropertyChanged("swChiuso"); } }
        public int? IdCommessa { get { return idcommessa; } set { idcommessa = value; OnPropertyChanged("IdCommessa"); } }
        public int? IdCantiere { get { return idcantiere; } set { idcantiere = value; OnPropertyChanged("IdCantiere"); } }
        public int? IdCentroCosto { get { return idcentrocosto; } set { idcentrocosto = value; OnPropertyChanged("IdCentroCosto"); } }
        public int? IdPrimaNota { get { return idprimanota; } set { idprimanota = value; OnPropertyChanged("IdPrimaNota"); } }
        public bool? swBeneNonUtilizzato { get { return swbenenonutilizzato; } set { swbenenonutilizzato = value; OnPropertyChanged("swBeneNonUtilizzato"); } }
        public bool? swCalcoloSuperIper { get { return swcalcolosuperiper; } set { swcalcolosuperiper = value; OnPropertyChanged("swCalcoloSuperIper"); } }

        public Cespitianagrafica()
        {
            // Assigning through the property rather than the field also raises the change
            // notification. With this default, a new record passes the TipoCespite check at once;
            // setting it back to null or "" makes it fail.
            TipoCespite = "MB";
        }

        /// <summary>
        /// Always null, so there is no record-level message, only the per-field messages returned
        /// by the indexer.
        /// </summary>
        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first, and then every check below runs whatever columnName is.
                // After any single lookup, IsValid therefore reflects the whole record. Example:
                // with IdAttivita 0 and Descrizione filled, asking for "Descrizione" returns null
                // but leaves IsValid false.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string msg = null;
                // Zero counts as unset for the integer keys; any nonzero value passes, including a
                // negative one.
                if (IdAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAttivita") { msg = errore; }
                }
                // IsNullOrEmpty lets whitespace through, so a code made of one space counts as
                // filled.
                if (String.IsNullOrEmpty(CodiceCespite))
                {
                    IsValid = false;
                    if (columnName == "CodiceCespite") { msg = errore; }
                }
                if (String.IsNullOrEmpty(TipoCespite))
                {
                    IsValid = false;
                    if (columnName == "TipoCespite") { msg = errore; }
                }
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") { msg = errore; }
                }
                if (IdVoce == 0)
                {
                    IsValid = false;
                    if (columnName == "IdVoce") { msg = errore; }
                }
                // Null when columnName names a filled field or a field that has no check, such as
                // Matricola.
                return msg;
            }
        }

        /// <summary>
        /// Null until assigned: the constructor does not create the collection, and the indexer
        /// never looks at it.
        /// </summary>
        private ObservableCollection<Cespitimovimenti> listamovimenti;
        public ObservableCollection<Cespitimovimenti> ListaMovimenti { get { return listamovimenti; } set { listamovimenti = value; OnPropertyChanged("ListaMovimenti"); } }

        /// <summary>
        /// Also null until assigned, and not part of validation.
        /// </summary>
        private TotaliCespite totalicespite;
        public TotaliCespite TotaliCespite { get { return totalicespite; } set { totalicespite = value; OnPropertyChanged("TotaliCespite"); } }
    }
}
