/*
 * Holds one printable record of an illness event for a worker: header texts, employer and worker
 * details, employment and illness dates, hours split into four categories over three numbered
 * slots, day counts and five amounts. Each stored value sits in a private field behind a property
 * whose setter assigns it and then calls OnPropertyChanged, so bound views see edits. The totals
 * are get-only properties recomputed from the stored values on every read. They keep no state and
 * raise no notification of their own.
 */
using Libreria;
using System;
using System.Runtime.CompilerServices;

namespace StampaMalattieEdili.Model
{
    /// <summary>
    /// Derives from ZENRELORModel, which supplies the OnPropertyChanged that every setter below
    /// calls after storing its value.
    /// </summary>
    public class StampaMalattieEdili : ZENRELORModel
    {
        /// <summary>
        /// Header text. Like every string field here, it starts null until its setter runs, since
        /// none has an initialiser.
        /// </summary>
        private string intestazione;
        public string Intestazione
        {
            get { return intestazione; }
            set
            {
                intestazione = value;
                OnPropertyChanged();
            }

        }
        /// <summary>
        /// A second header kept apart from Intestazione; setting one leaves the other untouched.
        /// </summary>
        private string intestazionemodello;
        public string IntestazioneModello
        {
            get { return intestazionemodello; }
            set
            {
                intestazionemodello = value;
                OnPropertyChanged();
            }

        }
        /// <summary>
        /// First of five period labels, Periodo1 to Periodo5. There are also five Giorni and five
        /// Importo fields, but nothing in this class links them by index.
        /// </summary>
        private string periodo1;
        public string Periodo1
        {
            get { return periodo1; }
            set
            {
                periodo1 = value;
                OnPropertyChanged();
            }

        }
        private string periodo2;
        public string Periodo2
        {
            get { return periodo2; }
            set
            {
                periodo2 = value;
                OnPropertyChanged();
            }

        }
        private string periodo3;
        public string Periodo3
        {
            get { return periodo3; }
            set
            {
                periodo3 = value;
                OnPropertyChanged();
            }

        }
        private string periodo4;
        public string Periodo4
        {
            get { return periodo4; }
            set
            {
                periodo4 = value;
                OnPropertyChanged();
            }

        }
        private string periodo5;
        public string Periodo5
        {
            get { return periodo5; }
            set
            {
                periodo5 = value;
                OnPropertyChanged();
            }

        }
        /// <summary>
        /// Employer name and address, distinct from the worker's own address held in
        /// IndirizzoLavoratore.
        /// </summary>
        private string ditta;
        public string Ditta
        {
            get { return ditta; }
            set
            {
                ditta = value;
                OnPropertyChanged();
            }

        }
        private string indirizzo;
        public string Indirizzo
        {
            get { return indirizzo; }
            set
            {
                indirizzo = value;
                OnPropertyChanged();
            }

        }
        /// <summary>
        /// Worker name shown on the record.
        /// </summary>
        private string lavoratore;
        public string Lavoratore
        {
            get { return lavoratore; }
            set
            {
                lavoratore = value;
                OnPropertyChanged();
            }

        }
        /// <summary>
        /// Non-nullable, so an unset birth date reads as DateTime.MinValue rather than null. The
        /// same holds for DataAssunzione and MalattiaDal.
        /// </summary>
        private DateTime datanascita;
        public DateTime DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// The only nullable string in the record, so a missing CodiceCassa is an allowed value
        /// rather than an unset one.
        /// </summary>
        private string? codicecassa;
        public string? CodiceCassa
        {
            get { return codicecassa; }
            set
            {
                codicecassa = value;
                OnPropertyChanged();
            }
        }
        private string indirizzolavoratore;
        public string IndirizzoLavoratore
        {
            get { return indirizzolavoratore; }
            set
            {
                indirizzolavoratore = value;
                OnPropertyChanged();
            }

        }
        private string qualifica;
        public string Qualifica
        {
            get { return qualifica; }
            set
            {
                qualifica = value;
                OnPropertyChanged();
            }

        }
        /// <summary>
        /// Hire date, non-nullable like DataNascita.
        /// </summary>
        private DateTime dataassunzione;
        public DateTime DataAssunzione
        {
            get { return dataassunzione; }
            set
            {
                dataassunzione = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Nullable, unlike the hire date, so a record may carry no end date of employment.
        /// </summary>
        private DateTime? datalicenziamento;
        public DateTime? DataLicenziamento
        {
            get { return datalicenziamento; }
            set
            {
                datalicenziamento = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// The illness start is non-nullable, while its end, MalattiaAl, is nullable, so the
        /// illness range may be left open.
        /// </summary>
        private DateTime malattiadal;
        public DateTime MalattiaDal
        {
            get { return malattiadal; }
            set
            {
                malattiadal = value;
                OnPropertyChanged();
            }
        }
        private DateTime? malattiaal;
        public DateTime? MalattiaAl
        {
            get { return malattiaal; }
            set
            {
                malattiaal = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Hours form a grid of four categories (Lavorate, Eventi, PermessiFerie, Cig) by three
        /// slots numbered 1 to 3. Every cell is int?, so a cell may be left empty.
        /// </summary>
        private int? orelavorate1;
        public int? OreLavorate1
        {
            get { return orelavorate1; }
            set
            {
                orelavorate1 = value;
                OnPropertyChanged();
            }

        }
        private int? orelavorate2;
        public int? OreLavorate2
        {
            get { return orelavorate2; }
            set
            {
                orelavorate2 = value;
                OnPropertyChanged();
            }

        }
        private int? orelavorate3;
        public int? OreLavorate3
        {
            get { return orelavorate3; }
            set
            {
                orelavorate3 = value;
                OnPropertyChanged();
            }

        }
        /// <summary>
        /// Eventi category of the hour grid. Its three slots feed OreEventiTot and the per-slot
        /// totals.
        /// </summary>
        private int? oreeventi1;
        public int? OreEventi1
        {
            get { return oreeventi1; }
            set
            {
                oreeventi1 = value;
                OnPropertyChanged();
            }

        }
        private int? oreeventi2;
        public int? OreEventi2
        {
            get { return oreeventi2; }
            set
            {
                oreeventi2 = value;
                OnPropertyChanged();
            }

        }
        private int? oreeventi3;
        public int? OreEventi3
        {
            get { return oreeventi3; }
            set
            {
                oreeventi3 = value;
                OnPropertyChanged();
            }

        }
        /// <summary>
        /// PermessiFerie category of the hour grid, summed the same way as the other categories.
        /// </summary>
        private int? orepermessiferie1;
        public int? OrePermessiFerie1
        {
            get { return orepermessiferie1; }
            set
            {
                orepermessiferie1 = value;
                OnPropertyChanged();
            }

        }
        private int? orepermessiferie2;
        public int? OrePermessiFerie2
        {
            get { return orepermessiferie2; }
            set
            {
                orepermessiferie2 = value;
                OnPropertyChanged();
            }

        }
        private int? orepermessiferie3;
        public int? OrePermessiFerie3
        {
            get { return orepermessiferie3; }
            set
            {
                orepermessiferie3 = value;
                OnPropertyChanged();
            }

        }
        /// <summary>
        /// Cig category of the hour grid. Its slots feed OreCigTot and the per-slot totals.
        /// </summary>
        private int? orecig1;
        public int? OreCig1
        {
            get { return orecig1; }
            set
            {
                orecig1 = value;
                OnPropertyChanged();
            }
        }
        private int? orecig2;
        public int? OreCig2
        {
            get { return orecig2; }
            set
            {
                orecig2 = value;
                OnPropertyChanged();
            }
        }
        private int? orecig3;
        public int? OreCig3
        {
            get { return orecig3; }
            set
            {
                orecig3 = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// Per-slot total, which adds the four categories of slot 1 after ToInt converts each int?.
        /// Example: if ToInt gives 0, 8, 120 and 16, the result is 144. The lines for slots 2 and 3
        /// repeat this pattern on their own slot.
        /// </summary>
        public int OreTotali1 { get { return OreCig1.ToInt() + OreEventi1.ToInt() + OreLavorate1.ToInt() + OrePermessiFerie1.ToInt(); } }
        public int OreTotali2 { get { return OreCig2.ToInt() + OreEventi2.ToInt() + OreLavorate2.ToInt() + OrePermessiFerie2.ToInt(); } }
        public int OreTotali3 { get { return OreCig3.ToInt() + OreEventi3.ToInt() + OreLavorate3.ToInt() + OrePermessiFerie3.ToInt(); } }
        /// <summary>
        /// Per-category totals sum one category across slots 1 to 3, which is the other direction
        /// of the same grid.
        /// </summary>
        public int OreLavorateTot { get { return OreLavorate1.ToInt() + OreLavorate2.ToInt() + OreLavorate3.ToInt(); } }
        public int OreEventiTot { get { return OreEventi1.ToInt() + OreEventi2.ToInt() + OreEventi3.ToInt(); } }
        public int OrePermessiFerieTot { get { return OrePermessiFerie1.ToInt() + OrePermessiFerie2.ToInt() + OrePermessiFerie3.ToInt(); } }
        public int OreCigTot { get { return OreCig1.ToInt() + OreCig2.ToInt() + OreCig3.ToInt(); } }
        /// <summary>
        /// Grand total of the three slot totals, which therefore also equals the sum of the four
        /// category totals. Example: slot totals of 144, 160 and 152 give 456.
        /// </summary>
        public int OreTotaliTot { get { return ((int?)OreTotali1).ToInt() + ((int?)OreTotali2).ToInt() + ((int?)OreTotali3).ToInt(); } }

        /// <summary>
        /// Total illness days. It is combined with GiorniDaDetrarre only in Indennizate.
        /// </summary>
        private int? giornicomplessivi;
        public int? GiorniComplessivi
        {
            get { return giornicomplessivi; }
            set
            {
                giornicomplessivi = value;
                OnPropertyChanged();
            }

        }
        /// <summary>
        /// Days to subtract from GiorniComplessivi when working out the paid days.
        /// </summary>
        private int? giornidadetrarre;
        public int? GiorniDaDetrarre
        {
            get { return giornidadetrarre; }
            set
            {
                giornidadetrarre = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Days to be paid: GiorniComplessivi minus GiorniDaDetrarre, floored at zero and
        /// recomputed on each read.
        /// </summary>
        public int Indennizate
        {
            get
            {
                // Example: if ToInt gives 30 and 3, tot is 27.
                int? tot = this.GiorniComplessivi.ToInt() - this.GiorniDaDetrarre.ToInt();
                // A difference that is not positive returns 0. For instance, 3 minus 10 gives -7,
                // which returns 0, so the count is never negative.
                return tot > 0 ? (int)tot : 0;
            }
        }
        /// <summary>
        /// First of five day counts. Nothing in this class sums them, and they are independent of
        /// GiorniComplessivi.
        /// </summary>
        private int? giorni1;
        public int? Giorni1
        {
            get { return giorni1; }
            set
            {
                giorni1 = value;
                OnPropertyChanged();
            }
        }
        private int? giorni2;
        public int? Giorni2
        {
            get { return giorni2; }
            set
            {
                giorni2 = value;
                OnPropertyChanged();
            }
        }
        private int? giorni3;
        public int? Giorni3
        {
            get { return giorni3; }
            set
            {
                giorni3 = value;
                OnPropertyChanged();
            }
        }
        private int? giorni4;
        public int? Giorni4
        {
            get { return giorni4; }
            set
            {
                giorni4 = value;
                OnPropertyChanged();
            }
        }
        private int? giorni5;
        public int? Giorni5
        {
            get { return giorni5; }
            set
            {
                giorni5 = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// Five amounts, each decimal? so an entry may be empty. ImportoDaPagare is their sum.
        /// </summary>
        private decimal? importo1;
        public decimal? Importo1
        {
            get { return importo1; }
            set
            {
                importo1 = value;
                OnPropertyChanged();
            }
        }
        private decimal? importo2;
        public decimal? Importo2
        {
            get { return importo2; }
            set
            {
                importo2 = value;
                OnPropertyChanged();
            }
        }
        private decimal? importo3;
        public decimal? Importo3
        {
            get { return importo3; }
            set
            {
                importo3 = value;
                OnPropertyChanged();
            }
        }
        private decimal? importo4;
        public decimal? Importo4
        {
            get { return importo4; }
            set
            {
                importo4 = value;
                OnPropertyChanged();
            }
        }
        private decimal? importo5;
        public decimal? Importo5
        {
            get { return importo5; }
            set
            {
                importo5 = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Amount due: the sum of Importo1 to Importo5 after ToDecimal converts each, recomputed on
        /// every read. Example: 100.50 and 200.00 with three empty slots give 300.50 when ToDecimal
        /// yields 0 for the empty ones.
        /// </summary>
        public decimal ImportoDaPagare
        {
            get
            {

                return Importo1.ToDecimal() +
                        Importo2.ToDecimal() +
                        Importo3.ToDecimal() +
                        Importo4.ToDecimal() +
                        Importo5.ToDecimal();
            }
        }
    }
}
