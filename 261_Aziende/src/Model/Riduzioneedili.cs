/*
 * Declares two bindable classes. RiduzioneEdili carries IdAzienda and IdAziendeEnti, start, end
 * and registration month-year pairs, and an optional Forza. RiduzioneEdiliStampa is a flat row
 * with a fiscal code, a name, a month, a qualification and two amounts. Every setter stores its
 * value and raises OnPropertyChanged with its own property name, and neither class validates
 * anything.
 */
using Libreria;
namespace Aziende.Model
    {
    /// <summary>
    /// Building-workers' reduction over a period, recorded in bridator own registration month and year.
    /// </summary>
    public class RiduzioneEdili:ZENRELORModel
        {
        int idazienda;
        int idaziendeenti;
        /// <summary>
        /// Months and years here are plain ints, unlike the shorts in Aziendeentiintegrazioni. They
        /// default to 0, and no range is enforced.
        /// </summary>
        int meseinizio;
        int annoinizio;
        int mesefine;
        int annofine;
        /// <summary>
        /// The registration month-year is stored separately from the start-end range, and nothing
        /// in this class ties them together.
        /// </summary>
        int meseregistrazione;
        int annoregistrazione;
        /// <summary>
        /// The only nullable field in the class, so Forza can be absent while every other value
        /// defaults to 0.
        /// </summary>
        int? forza;
        
        public int IdAzienda
            {
            get { return idazienda; }
            set { idazienda = value;OnPropertyChanged("IdAzienda"); }
            }

        /// <summary>
        /// Note the spelling IdAziendeEnti here versus IdAziendeenti in Aziendeentiintegrazioni.
        /// Bindings and OnPropertyChanged use each spelling exactly as written.
        /// </summary>
        public int IdAziendeEnti
            {
            get { return idaziendeenti; }
            set { idaziendeenti = value;OnPropertyChanged("IdAziendeEnti"); }
            }

        public int MeseInizio
            {
            get { return meseinizio; }
            set { meseinizio = value;OnPropertyChanged("MeseInizio"); }
            }

        public int AnnoInizio
            {
            get { return annoinizio; }
            set { annoinizio = value;OnPropertyChanged("AnnoInizio"); }
            }

        public int MeseFine
            {
            get { return mesefine; }
            set { mesefine = value;OnPropertyChanged("MeseFine"); }
            }

        public int AnnoFine
            {
            get { return annofine; }
            set { annofine = value;OnPropertyChanged("AnnoFine"); }
            }

        public int MeseRegistrazione
            {
            get { return meseregistrazione; }
            set { meseregistrazione = value;OnPropertyChanged("MeseRegistrazione"); }
            }

        public int AnnoRegistrazione
            {
            get { return annoregistrazione; }
            set { annoregistrazione = value;OnPropertyChanged("AnnoRegistrazione"); }
            }

        public int? Forza
            {
            get { return forza; }
            set { forza = value;OnPropertyChanged("Forza"); }
            }
        }

    /// <summary>
    /// Has the same columns as ArretratiFondoResidualeStampa, minus IdRapportoLavoro and
    /// ImportoDipendente.
    /// </summary>
    public class RiduzioneEdiliStampa:ZENRELORModel
        {
        string codicefiscale;
        string ragionprinevane;
        int mese;
        string qualifica;
        /// <summary>
        /// Non-nullable decimals, so a missing amount reads as 0.
        /// </summary>
        decimal imponibile;
        decimal importo;

        public string CodiceFiscale
            {
            get { return codicefiscale; }
            set { codicefiscale = value;OnPropertyChanged("CodiceFiscale"); }
            }

        public string RagionprineVane
            {
            get { return ragionprinevane; }
            set { ragionprinevane = value;OnPropertyChanged("RagionprineVane"); }
            }

        public int Mese
            {
            get { return mese; }
            set { mese = value;OnPropertyChanged("Mese"); }
            }

        public string Qualifica
            {
            get { return qualifica; }
            set { qualifica = value;OnPropertyChanged("Qualifica"); }
            }

        public decimal Imponibile
            {
            get { return imponibile; }
            set { imponibile = value;OnPropertyChanged("Imponibile"); }
            }

        public decimal Importo
            {
            get { return importo; }
            set { importo = value;OnPropertyChanged("Importo"); }
            }
        }
    }
