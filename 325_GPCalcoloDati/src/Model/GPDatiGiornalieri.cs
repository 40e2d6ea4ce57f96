using Libreria;
using System.Collections.ObjectModel;

namespace GPCalcoloDati.Model
{
    /// <summary>
    /// Daily calculation result for one employee on one date, including bridator detail lines.
    /// </summary>
    public class Gpdatigiornalieri : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// Chiave
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idrapportilavoro;
        public int IdRapportiLavoro
        {
            get { return idrapportilavoro; }
            set { idrapportilavoro = value; OnPropertyChanged("IdRapportiLavoro"); }
        }

        private DateTime dataodierna;
        public DateTime DataOdierna
        {
            get { return dataodierna; }
            set { dataodierna = value; OnPropertyChanged("DataOdierna"); }
        }

        private int? idgpcodiciorario;
        /// <summary>
        /// Codice Orario assegnato al dipendente nel day odierno
        /// </summary>
        public int? IdGPCodiciOrario
        {
            get { return idgpcodiciorario; }
            set { idgpcodiciorario = value; OnPropertyChanged("IdGPCodiciOrario"); }
        }

        /// <summary>
        /// The pair may span midnight, so an exit earlier than the entry belongs to the following
        /// day.
        /// </summary>
        private TimeSpan? oraingressotimbratura1;
        /// <summary>
        /// Prima coppia Ingresso Uscita - Ora ingresso . l'ora di ingresso e l'ora di uscita possono essere a cavallo della mezzanotte, quindi il dato logico da default sarà la data odierna o la successiva
        /// </summary>
        public TimeSpan? OraIngressoTimbratura1
        {
            get { return oraingressotimbratura1; }
            set { oraingressotimbratura1 = value; OnPropertyChanged("OraIngressoTimbratura1"); }
        }

        /// <summary>
        /// Calculated times come from the raw punches after tolerances and rounding, and are kept
        /// apart so the original punches are not lost.
        /// </summary>
        private TimeSpan? oraingressocalcolata1;

        /// <summary>
        /// prima coppia ingresso uscita ora ingresso
        /// </summary>
        public TimeSpan? OraIngressoCalcolata1
        {
            get { return oraingressocalcolata1; }
            set { oraingressocalcolata1 = value; OnPropertyChanged("OraIngressoCalcolata1"); }
        }

        private TimeSpan? orauscitatimratura1;

        /// <summary>
        /// prima coppia ingresso uscita ora uscita
        /// </summary>
        public TimeSpan? OraUscitaTimbratura1
        {
            get { return orauscitatimratura1; }
            set { orauscitatimratura1 = value; OnPropertyChanged("OraUscitaTimbratura1"); }
        }

        private TimeSpan? orauscitacalcolata1;

        /// <summary>
        /// prima coppia ingresso uscita ora uscita calcolata
        /// </summary>
        public TimeSpan? OraUscitaCalcolata1
        {
            get { return orauscitacalcolata1; }
            set { orauscitacalcolata1 = value; OnPropertyChanged("OraUscitaCalcolata1"); }
        }

        private TimeSpan? oraingressotimbratura2;
        /// <summary>
        /// Seconda coppia Ingresso Uscita - Ora ingresso . l'ora di ingresso e l'ora di uscita possono essere a cavallo della mezzanotte, quindi il dato logico da default sarà la data odierna o la successiva
        /// </summary>
        public TimeSpan? OraIngressoTimbratura2
        {
            get { return oraingressotimbratura2; }
            set { oraingressotimbratura2 = value; OnPropertyChanged("OraIngressoTimbratura2"); }
        }

        private TimeSpan? oraingressocalcolata2;

        /// <summary>
        /// secponda coppia ingresso uscita ora calcolata
        /// </summary>
        public TimeSpan? OraIngressoCalcolata2
        {
            get { return oraingressocalcolata2; }
            set { oraingressocalcolata2 = value; OnPropertyChanged("OraIngressoCalcolata2"); }
        }

        private TimeSpan? orauscitatimbratura2;

        /// <summary>
        /// secondo coppia ingresso uscita ora timbrtura2
        /// </summary>
        public TimeSpan? OraUscitaTimbratura2
        {
            get { return orauscitatimbratura2; }
            set { orauscitatimbratura2 = value; OnPropertyChanged("OraUscitaTimbratura2"); }
        }

        private TimeSpan? orauscitacalcolata2;

        /// <summary>
        /// seconda coppia ingresso uscita ora uscita
        /// </summary>
        public TimeSpan? OraUscitaCalcolata2
        {
            get { return orauscitacalcolata2; }
            set { orauscitacalcolata2 = value; OnPropertyChanged("OraUscitaCalcolata2"); }
        }

        /// <summary>
        /// Marks days whose punches or totals need a manual check.
        /// </summary>
        private bool swanomalia;
        /// <summary>
        /// booleano che identifica se ci sono anomalia
        /// </summary>
        public bool swAnomalia
        {
            get { return swanomalia; }
            set { swanomalia = value; OnPropertyChanged("swAnomalia"); }
        }

        /// <summary>
        /// All hour totals are nullable, so null means not calculated and is kept distinct from
        /// zero.
        /// </summary>
        private TimeSpan? orelavorate;

        /// <summary>
        /// ore lavorate del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreLavorate
        {
            get { return orelavorate; }
            set { orelavorate = value; OnPropertyChanged("OreLavorate"); }
        }

        private TimeSpan? orestraordinario;

        /// <summary>
        /// ore straordinario del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreStraordinario
        {
            get { return orestraordinario; }
            set { orestraordinario = value; OnPropertyChanged("OreStraordinario"); }
        }

        private TimeSpan? orefestive;

        /// <summary>
        /// ore festive del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreFestive
        {
            get { return orefestive; }
            set { orefestive = value; OnPropertyChanged("OreFestive"); }
        }

        private TimeSpan? orenotturnofestive;

        /// <summary>
        /// ore notturno festive del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreNotturnoFestive
        {
            get { return orenotturnofestive; }
            set { orenotturnofestive = value; OnPropertyChanged("OreNotturnoFestive"); }
        }

        private TimeSpan? orestraordinariofestive;

        /// <summary>
        /// ore straordinario festive del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreStraordinarioFestive
        {
            get { return orestraordinariofestive; }
            set { orestraordinariofestive = value; OnPropertyChanged("OreStraordinarioFestive"); }
        }

        private TimeSpan? orestraordinariofestivenotturno;

        /// <summary>
        /// ore straordinario festive notturno del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreStraordinarioFestiveNotturno
        {
            get { return orestraordinariofestivenotturno; }
            set { orestraordinariofestivenotturno = value; OnPropertyChanged("OreStraordinarioFestiveNotturno"); }
        }

        private TimeSpan? orestraordinarionotturno;

        /// <summary>
        /// ore straordinario notturno del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreStraordinarioNotturno
        {
            get { return orestraordinarionotturno; }
            set { orestraordinarionotturno = value; OnPropertyChanged("OreStraordinarioNotturno"); }
        }

        private TimeSpan? orenotturno;

        /// <summary>
        /// ore notturno del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreNotturno
        {
            get { return orenotturno; }
            set { orenotturno = value; OnPropertyChanged("OreNotturno"); }
        }

        /// <summary>
        /// The "successivo" overtime fields hold hours in the band that follows the basic overtime
        /// band, for example after an overtime limit.
        /// </summary>
        private TimeSpan? orestraordinariosuccessivo;

        /// <summary>
        /// ore straordinario successivo del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreStraordinarioSuccessivo
        {
            get { return orestraordinariosuccessivo; }
            set { orestraordinariosuccessivo = value; OnPropertyChanged("OreStraordinarioSuccessivo"); }
        }

        private TimeSpan? orestraordinariosabato;

        /// <summary>
        /// ore straordinario sabato del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreStraordinarioSabato
        {
            get { return orestraordinariosabato; }
            set { orestraordinariosabato = value; OnPropertyChanged("OreStraordinarioSabato"); }
        }

        private TimeSpan? orestraordinarionotturnosuccessivo;

        /// <summary>
        /// ore straordinario notturno successivo del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreStraordinarioNotturnoSuccessivo
        {
            get { return orestraordinarionotturnosuccessivo; }
            set { orestraordinarionotturnosuccessivo = value; OnPropertyChanged("OreStraordinarioNotturnoSuccessivo"); }
        }

        private TimeSpan? orestraordinariosabatosuccessivo;

        /// <summary>
        /// stra ordinario sabato successivo del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreStraordinarioSabatoSuccessivo
        {
            get { return orestraordinariosabatosuccessivo; }
            set { orestraordinariosabatosuccessivo = value; OnPropertyChanged("OreStraordinarioSabatoSuccessivo"); }
        }

        private TimeSpan? oreassenza;
        /// <summary>
        /// ore di assenza del dipendente nella giornata
        /// </summary>
        public TimeSpan? OreAssenza
        {
            get { return oreassenza; }
            set { oreassenza = value; OnPropertyChanged("OreAssenza"); }
        }

        /// <summary>
        /// Starts out null; assign a collection before adding detail lines.
        /// </summary>
        private ObservableCollection<Gpdatigiornalieridettaglio> listagpdatigiornalieridettaglio;
        /// <summary>
        /// Lista dei dettagli dei codici presenze
        /// </summary>
        public ObservableCollection<Gpdatigiornalieridettaglio> ListaGPDatiGiornalieriDettaglio
        {
            get { return listagpdatigiornalieridettaglio; }
            set { listagpdatigiornalieridettaglio = value; OnPropertyChanged("ListaGPDatiGiornalieriDettaglio"); }
        }

        /// <summary>
        /// True on a night shift day for the part of the work done after midnight, which can count
        /// as a holiday.
        /// </summary>
        private bool swfestivogiornosuccessivo;
        /// <summary>
        /// se è una gionata lavorativa notturna e la seconda parte della giornata lavorativa restituisce vero
        /// </summary>
        public bool swFestivoGiornoSuccessivo
        {
            get { return swfestivogiornosuccessivo; }
            set { swfestivogiornosuccessivo = value; OnPropertyChanged("swFestivoGiornoSuccessivo"); }
        }
    }
}
