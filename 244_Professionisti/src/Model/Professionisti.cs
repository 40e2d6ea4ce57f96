/*
 * Holds one professional's record as a bindable model. Each public property stores into a private
 * auto-property and then calls OnPropertyChanged with its own name, so bound views refresh after
 * every assignment, even when the value is unchanged. The record carries Anagrafica, the LUL
 * authorisation fields, the electronic-invoicing settings and the collection of related
 * Studioprofessionisti. Validation goes through IDataErrorInfo: Error is always null, and the
 * column indexer checks only Id and updates the inherited IsValid flag as a side effect.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Professionisti.Model
{
    public class Professionisti : ZENRELORModel, IDataErrorInfo
    {
        private int id { get; set; }
        /// <summary>
        /// Id 0 is the state the indexer reports as missing, and the view model enables deleting
        /// and adding offices only when Id is nonzero.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        private Anagrafica anagrafica { get; set; }
        /// <summary>
        /// A new professional gets an empty Anagrafica from the view model, because the save check
        /// reads its RagionprineVane without a null test.
        /// </summary>
        public Anagrafica Anagrafica { get { return anagrafica; } set { anagrafica = value; OnPropertyChanged("Anagrafica"); } }

        private string iban { get; set; }
        [LunghezzaMax(27)]
        public string Iban { get { return iban; } set { iban = value; OnPropertyChanged("Iban"); } }


        private string numeroautorizzazionelul { get; set; }
        [LunghezzaMax(10)]
        public string NumeroAutorizzazioneLul { get { return numeroautorizzazionelul; } set { numeroautorizzazionelul = value; OnPropertyChanged("NumeroAutorizzazioneLul"); } }

        private DateTime? dataautorizzazionelul { get; set; }
        public DateTime? DataAutorizzazioneLul { get { return dataautorizzazionelul; } set { dataautorizzazionelul = value; OnPropertyChanged("DataAutorizzazioneLul"); } }

        private int? sedeautorizzazionelul { get; set; }
        public int? SedeAutorizzazioneLul { get { return sedeautorizzazionelul; } set { sedeautorizzazionelul = value; OnPropertyChanged("SedeAutorizzazioneLul"); } }

        private bool? swstampastudiolul { get; set; }
        public bool? swStampaStudioLul { get { return swstampastudiolul; } set { swstampastudiolul = value; OnPropertyChanged("swStampaStudioLul"); } }

        private string testostampanomestudio { get; set; }
        public string TestoStampaNomeStudio
        {
            get { return testostampanomestudio; }
            set { testostampanomestudio = value; OnPropertyChanged("TestoStampaNomeStudio"); }
        }

        private string descrizione { get; set; }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        private decimal? alqspesestudio { get; set; }
        public decimal? AlqSpeseStudio { get { return alqspesestudio; } set { alqspesestudio = value; OnPropertyChanged("AlqSpeseStudio"); } }

        private ObservableCollection<Studioprofessionisti> studioprofessionisti { get; set; }
        /// <summary>
        /// Null until an office is first added; the view model creates the collection on demand
        /// before adding to it.
        /// </summary>
        public ObservableCollection<Studioprofessionisti> StudioProfessionisti { get { return studioprofessionisti; } set { studioprofessionisti = value; OnPropertyChanged("StudioProfessionisti"); } }

        private string utentefe { get; set; }
        [LunghezzaMax(999)]
        public string UtenteFE { get { return utentefe; } set { utentefe = value; OnPropertyChanged("UtenteFE"); } }

        private string indirizzoemailxml { get; set; }
        [LunghezzaMax(100)]
        public string IndirizzoEmailXML { get { return indirizzoemailxml; } set { indirizzoemailxml = value; OnPropertyChanged("IndirizzoEmailXML"); } }

        private string tipoinvioxml { get; set; }
        [LunghezzaMax(1)]
        public string TipoInvioXML { get { return tipoinvioxml; } set { tipoinvioxml = value; OnPropertyChanged("TipoInvioXML"); } }

        private string cartellaimportfile { get; set; }
        /// <summary>
        /// Unlike its neighbours, this setter passes nameof, so a rename keeps the notification in
        /// step. The other setters use string literals that must be changed by hand along with the
        /// property.
        /// </summary>
        [LunghezzaMax(256)]
        public string CartellaImportFile { get { return cartellaimportfile; } set { cartellaimportfile = value; OnPropertyChanged(nameof(CartellaImportFile)); } }

        private bool? swfeinviodifferito { get; set; }
        public bool? swFEInvioDifferito { get { return swfeinviodifferito; } set { swfeinviodifferito = value; OnPropertyChanged("swFEInvioDifferito"); } }

        private bool? swfeinviodifferitoemail { get; set; }
        public bool? swFEInvioDifferitoEmail { get { return swfeinviodifferitoemail; } set { swfeinviodifferitoemail = value; OnPropertyChanged("swFEInvioDifferitoEmail"); } }

        private int? idfe { get; set; }
        /// <summary>
        /// The view model fills this from the electronic-invoicing list when only UtenteFE is set,
        /// then saves the record at once.
        /// </summary>
        public int? IdFe { get { return idfe; } set { idfe = value; OnPropertyChanged("IdFe"); } }
        /// <summary>
        /// No object-level error is ever reported; all messages come from the column indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Only Id is checked, so a new professionist (Id 0) is always marked not valid, and "Campo
        /// obbligatorio" is shown only on the Id column. IsValid is set again on every column
        /// query, so bridator value depends on the last check made.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string risultato = "Campo obbligatorio";
                string messaggio = null;


                // For example, with Id 0 a query for "Iban" sets IsValid to false and still
                // returns null, while a query for "Id" returns the message.
                if (Id == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Id)) messaggio = risultato;
                }

                return messaggio;
            }
        }

    }
}
