/*
 * Holds one Inail10smartigiani record as a bindable model. It stores an identifier, a year, a date
 * range and paired Regolazione and Rata figures: nullable whole-number conventional wages, and
 * decimal premiums, additions and discounts. Each setter stores its value and raises a change
 * notice under its own name through the inherited OnPropertyChanged. The two Addizionale setters
 * also raise the computed total they feed. TotaleRegolazione and TotaleRata are each computed on
 * read from a premium and an addition only.
 */
using System;

namespace AutoliquidazioneInail.Model
{
    /// <summary>
    /// Derives from Libreria.ZENRELORModel, like Inail10sm, but does not implement IDataErrorInfo,
    /// so this class reports no per-property validation messages.
    /// </summary>
    public class Inail10smartigiani : Libreria.ZENRELORModel
    {
        int id;
        int idinailartigiani;
        int anno;
        DateTime? datainizioregolazione;
        DateTime? datafineregolazione;
        /// <summary>
        /// Unlike the int wage fields in Inail10sm, these wage amounts are nullable, so a wage that
        /// was never entered stays null instead of 0.
        /// </summary>
        int? retribuzioneconvenzionaleregolazione;
        decimal? premioregolazione;
        int? retribuzioneconvenzionalerata;
        decimal? premiorata;
        decimal? addizionaleregolazione;
        decimal? addizionalerata;
        decimal? premioregolazionelordo;
        decimal? premioratalordo;
        decimal? scontoartigianiregolazione;
        decimal? scontoartigianirata;
        decimal? scontoriduzionel1472013regolazione;
        decimal? scontoriduzionel1472013rata;
        decimal? scontoautotrasportoregolazione;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdInailArtigiani
        {
            get => idinailartigiani;
            set
            {
                idinailartigiani = value;
                OnPropertyChanged("IdInailArtigiani");
            }
        }

        public int Anno
        {
            get => anno;
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        public DateTime? DataInizioRegolazione
        {
            get => datainizioregolazione;
            set
            {
                datainizioregolazione = value;
                OnPropertyChanged("DataInizioRegolazione");
            }
        }

        public DateTime? DataFineRegolazione
        {
            get => datafineregolazione;
            set
            {
                datafineregolazione = value;
                OnPropertyChanged("DataFineRegolazione");
            }
        }

        public int? RetribuzioneConvenzionaleRegolazione
        {
            get => retribuzioneconvenzionaleregolazione;
            set
            {
                retribuzioneconvenzionaleregolazione = value;
                OnPropertyChanged("RetribuzioneConvenzionaleRegolazione");
            }
        }

        /// <summary>
        /// This setter raises only its own name, not TotaleRegolazione, even though the total adds
        /// this value.
        /// </summary>
        public decimal? PremioRegolazione
        {
            get => premioregolazione;
            set
            {
                premioregolazione = value;
                OnPropertyChanged("PremioRegolazione");
            }
        }

        public int? RetribuzioneConvenzionaleRata
        {
            get => retribuzioneconvenzionalerata;
            set
            {
                retribuzioneconvenzionalerata = value;
                OnPropertyChanged("RetribuzioneConvenzionaleRata");
            }
        }

        public decimal? PremioRata
        {
            get => premiorata;
            set
            {
                premiorata = value;
                OnPropertyChanged("PremioRata");
            }
        }

        /// <summary>
        /// The setter also raises TotaleRegolazione, because that computed total reads this field
        /// and has no setter of bridator own to announce the change.
        /// </summary>
        public decimal? AddizionaleRegolazione
        {
            get => addizionaleregolazione;
            set
            {
                addizionaleregolazione = value;
                OnPropertyChanged("AddizionaleRegolazione");
                OnPropertyChanged("TotaleRegolazione");
            }
        }

        /// <summary>
        /// Raises TotaleRata for the same reason AddizionaleRegolazione raises TotaleRegolazione.
        /// </summary>
        public decimal? AddizionaleRata
        {
            get => addizionalerata;
            set
            {
                addizionalerata = value;
                OnPropertyChanged("AddizionaleRata");
                OnPropertyChanged("TotaleRata");
            }
        }

        /// <summary>
        /// The CifreIntere and CifreDecimali arguments here are 7 and 2, where Inail10sm uses 7 and
        /// 5 on its amounts. Neither total reads the Lordo premiums or any of the discount fields
        /// below.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? PremioRegolazioneLordo
        {
            get => premioregolazionelordo;
            set
            {
                premioregolazionelordo = value;
                OnPropertyChanged("PremioRegolazioneLordo");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? PremioRataLordo
        {
            get => premioratalordo;
            set
            {
                premioratalordo = value;
                OnPropertyChanged("PremioRataLordo");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? ScontoArtigianiRegolazione
        {
            get => scontoartigianiregolazione;
            set
            {
                scontoartigianiregolazione = value;
                OnPropertyChanged("ScontoArtigianiRegolazione");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? ScontoArtigianiRata
        {
            get => scontoartigianirata;
            set
            {
                scontoartigianirata = value;
                OnPropertyChanged("ScontoArtigianiRata");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? ScontoRiduzioneL1472013Regolazione
        {
            get => scontoriduzionel1472013regolazione;
            set
            {
                scontoriduzionel1472013regolazione = value;
                OnPropertyChanged("ScontoRiduzioneL1472013Regolazione");
            }
        }

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? ScontoRiduzioneL1472013Rata
        {
            get => scontoriduzionel1472013rata;
            set
            {
                scontoriduzionel1472013rata = value;
                OnPropertyChanged("ScontoRiduzioneL1472013Rata");
            }
        }

        /// <summary>
        /// Only the Regolazione side has an autotrasporto discount. This class has no Rata
        /// counterpart for it.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal? ScontoAutotrasportoRegolazione
        {
            get => scontoautotrasportoregolazione;
            set
            {
                scontoautotrasportoregolazione = value;
                OnPropertyChanged("ScontoAutotrasportoRegolazione");
            }
        }

        /// <summary>
        /// Premium plus addition, with null treated as zero. With PremioRegolazione = 123.456 and
        /// AddizionaleRegolazione = 1.234, the sum 124.690 rounds to 124.69.
        /// </summary>
        public decimal TotaleRegolazione
        {
            get
            {
                decimal totale = 0;
                if (PremioRegolazione.HasValue) 
                    totale += PremioRegolazione.Value;

                if (AddizionaleRegolazione.HasValue)
                    totale += AddizionaleRegolazione.Value;

                // Math.Round here rounds halves to even, so a premium of 50.125 with no addition
                // gives 50.12.
                return Math.Round(totale, 2);
            }
        }

        /// <summary>
        /// Same calculation as TotaleRegolazione, using PremioRata and AddizionaleRata. With both
        /// null the result is 0.
        /// </summary>
        public decimal TotaleRata
        {
            get
            {
                decimal totale = 0;

                if (PremioRata.HasValue) 
                    totale += PremioRata.Value;

                if (AddizionaleRata.HasValue)
                    totale += AddizionaleRata.Value;

                return Math.Round(totale, 2);
            }
        }



    }
}
