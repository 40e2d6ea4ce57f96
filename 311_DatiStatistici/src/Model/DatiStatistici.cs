/*
 * Bindable set of choices for a statistics run: company, activity, a Tipo and a print order taken
 * from Tabelle entries, a month range, the current year and month, a cost centre and five yes/no
 * switches. Every setter stores its value and raises OnPropertyChanged with its own name. Only the
 * Tipo setter does more: under one licence value it fills DalMese and AlMese from MeseCorrente.
 * MeseCorrente therefore has to be set before Tipo for that range to come out right.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System.ComponentModel.DataAnnotations;
using System.Security.AccessControl;

namespace DatiStatistici.Model
{
    public class DatiStatistici : ZENRELORModel
    {
        private Aziende azienda;
        private Aziendeattivita attivita;
        private Tabelle tipo;
        private int dalmese;
        private int almese;
        private int annocorrente;
        private int mesecorrente;
        private Tabelle ordinestampa;
        private bool swesclusionemensilitaaggiuntive;
        private bool swesclusioneulteriorielaborazioni;
        private CentroCosto centrocosto;
        private bool swesclusionelicenziati;
        private bool swvalorizzazionealmese;
        private bool swcentrocostoqualifica;

        public Aziende Azienda 
        { 
            get { return azienda; }
            set 
            { 
                azienda = value; 
                OnPropertyChanged(nameof(Azienda));
            } 
        }

        public Aziendeattivita Attivita 
        {
            get { return attivita; }
            set 
            { 
                attivita = value; 
                OnPropertyChanged(nameof(Attivita));
            }
        }

        /// <summary>
        /// Assigning a non-null Tipo while InfoGlobali.LicenzaUso equals "422" overwrites any month
        /// range already chosen. Under other licences, or when Tipo is set to null, the range is
        /// left as it is.
        /// </summary>
        public Tabelle Tipo 
        {
            get { return tipo; }
            set 
            { 
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
                // The range first becomes a single month at MeseCorrente; for example,
                // MeseCorrente 7 gives a range from 7 to 7.
                if (value != null && InfoGlobali.LicenzaUso == "422")
                {
                    DalMese = MeseCorrente;
                    AlMese = MeseCorrente;
                    // A Tipo whose Codice is "A" widens the range to start at month 1: with
                    // MeseCorrente 7 the result is 1 to 7. In this case DalMese raises
                    // PropertyChanged twice.
                    if (value.Codice == "A")
                    {
                        DalMese = 1;
                        AlMese = MeseCorrente;
                    }
                    
                }
            }
        }

        /// <summary>
        /// No check keeps DalMese within 1 to 12 or at most AlMese; the setter accepts any int.
        /// </summary>
        public int DalMese
        {
            get { return dalmese; }
            set 
            {
                dalmese = value;
                OnPropertyChanged(nameof(DalMese));
            }
        }

        public int AlMese 
        {
            get { return almese; }
            set 
            {
                almese = value;
                OnPropertyChanged(nameof(AlMese));
            }
        }

        public int AnnoCorrente 
        {
            get { return annocorrente; }
            set 
            { 
                annocorrente = value; 
                OnPropertyChanged(nameof(AnnoCorrente));
            }
        }

        /// <summary>
        /// Changing MeseCorrente after Tipo does not move DalMese or AlMese; only a later Tipo
        /// assignment recomputes them.
        /// </summary>
        public int MeseCorrente 
        {
            get { return mesecorrente; }
            set 
            {
                mesecorrente = value ;
                OnPropertyChanged(nameof(MeseCorrente));
            }
        }

        public Tabelle OrdineStampa 
        {
            get { return ordinestampa; }
            set 
            { 
                ordinestampa = value; 
                OnPropertyChanged(nameof(OrdineStampa));
            }
        }

        /// <summary>
        /// The sw properties are plain flags and have no effect inside this class.
        /// </summary>
        public bool swEsclusioneMensilitaAggiuntive
        {
            get { return swesclusionemensilitaaggiuntive; }
            set 
            {
                swesclusionemensilitaaggiuntive = value;
                OnPropertyChanged(nameof(swEsclusioneMensilitaAggiuntive));
            }
        }

        public bool swEsclusioneUlterioriElaborazioni
        {
            get { return swesclusioneulteriorielaborazioni; }
            set 
            { 
                swesclusioneulteriorielaborazioni = value; 
                OnPropertyChanged(nameof(swEsclusioneUlterioriElaborazioni));
            }
        }

        /// <summary>
        /// Holds the CentroCosto model object itself, not just its id or description.
        /// </summary>
        public CentroCosto CentroCosto
        {
            get { return centrocosto; }
            set 
            { 
                centrocosto = value; 
                OnPropertyChanged(nameof(CentroCosto));
            }
        }

        public bool swEsclusioneLicenziati
        {
            get { return swesclusionelicenziati; }
            set 
            { 
                swesclusionelicenziati = value; 
                OnPropertyChanged(nameof(swEsclusioneLicenziati));
            }
        }

        public bool swValorizzazioneAlMese
        {
            get { return swvalorizzazionealmese; }
            set 
            { 
                swvalorizzazionealmese = value; 
                OnPropertyChanged(nameof(swValorizzazioneAlMese));
            }
        }

        public bool swCentroCostoQualifica
        {
            get { return swcentrocostoqualifica; }
            set 
            { 
                swcentrocostoqualifica = value; 
                OnPropertyChanged(nameof(swCentroCostoQualifica));
            }
        }
    }
}
