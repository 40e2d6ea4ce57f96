/*
 * Holds one record made of a family-member id, a reference to an Anagraficadatiannuali, a
 * CaricoFiscale amount, a start and end date and two nullable flags, as a bindable model. Each
 * property setter stores its value and then raises a change notification through the inherited
 * OnPropertyChanged. The IDataErrorInfo indexer names the required fields that are still missing.
 * DatiAnnuali holds a whole Anagraficadatiannuali object rather than its key, so validation tests
 * that reference for null instead of testing an id for zero.
 */
using System;
using Libreria;
using static Libreria.clsStringhe;

namespace RapportiLavoro.Model
{
    public class Anagraficacarichi :ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        int idfamiliare;
        public int IdFamiliare
        {
            get => idfamiliare;
            set
            {
                idfamiliare = value;
                OnPropertyChanged(nameof(IdFamiliare));
            }
        }
        Anagraficadatiannuali datiannuali;
        public Anagraficadatiannuali DatiAnnuali
        {
            get => datiannuali;
            set
            {
                datiannuali = value;
                OnPropertyChanged(nameof(DatiAnnuali));
            }
        }
        decimal? caricofiscale;
        /// <summary>
        /// The value is nullable, so null stays distinct from 0. The CifreIntere(3) and
        /// CifreDecimali(2) attributes only annotate the property, because the setter stores any
        /// decimal it is given.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? CaricoFiscale
        {
            get => caricofiscale;
            set
            {
                caricofiscale = value;
                OnPropertyChanged(nameof(CaricoFiscale));
            }
        }
        bool? swesclusioneanf;
        public bool? swEsclusioneAnf
        {
            get => swesclusioneanf;
            set
            {
                swesclusioneanf = value;
                OnPropertyChanged(nameof(swEsclusioneAnf));
            }
        }
        /// <summary>
        /// The start date and the end date are set independently and either one may be null.
        /// Nothing in this class ties one date to the other.
        /// </summary>
        DateTime? datainiziocaricofiscale;
        public DateTime? DataInizioCaricoFiscale
        {
            get => datainiziocaricofiscale;
            set
            {
                datainiziocaricofiscale = value;
                OnPropertyChanged(nameof(DataInizioCaricoFiscale));
            }
        }
        DateTime? datafinecaricofiscale;
        public DateTime? DataFineCaricoFiscale
        {
            get => datafinecaricofiscale;
            set
            {
                datafinecaricofiscale = value;
                OnPropertyChanged(nameof(DataFineCaricoFiscale));
            }
        }
        bool? swstudenteapprendista;
        public bool? swStudenteApprendista
        {
            get => swstudenteapprendista;
            set
            {
                swstudenteapprendista = value;
                OnPropertyChanged(nameof(swStudenteApprendista));
            }
        }

        /// <summary>
        /// Because Error returns null, binding never sees an object-level error. Every message
        /// comes from the per-column indexer below.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true and then set to false by every rule that fails,
                // whichever column was asked for. After any lookup it therefore reflects the whole
                // object, while result only carries the message for the requested column. For
                // example, with IdFamiliare 0 and DatiAnnuali set, asking for DatiAnnuali returns
                // null but still leaves IsValid false.
                IsValid = true;
                var obbligatorio = "Campo obbligatorio";
                string result = null;

                // IdFamiliare is a non-nullable int, so its unset value is 0, and 0 is what counts
                // as missing.
                if (this.IdFamiliare == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdFamiliare)) result = obbligatorio;
                }
                if (this.DatiAnnuali == null)
                {
                    IsValid = false;
                    if (columnName == nameof(DatiAnnuali)) result = obbligatorio;
                }
                return result;
            }
        }
    }


}
