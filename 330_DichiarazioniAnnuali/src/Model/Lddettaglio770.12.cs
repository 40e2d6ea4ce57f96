/*
 * Holds the amounts of one detail line and reports through IDataErrorInfo whether the header link
 * and line number are set. Amounts are decimal?, so a value such as 1234.56 is kept exactly in
 * base ten, and each amount setter raises OnPropertyChanged under its own name. No property
 * derives or cross-checks another, so the class stores only what callers assign.
 */
using System.ComponentModel;

namespace DichiarazioniAnnuali.Model
{
    /// <summary>
    /// Detail line of a return, tied to bridator header through IdTestata and numbered by Rigo. Every
    /// amount is nullable so a blank field stays distinct from an explicit zero.
    /// </summary>
    public class Lddettaglio770 : Libreria.ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Auto-property, like Rigo, so assigning it raises no change notification even though the
        /// indexer validates it. A value of 0 counts as missing.
        /// </summary>
        public int IdTestata { get; set; }
        /// <summary>
        /// A short, so line numbers go up to 32767, and 0 fails validation.
        /// </summary>
        public short Rigo { get; set; }

        /// <summary>
        /// These amounts are stored apart and the class keeps no total of them. Adding them
        /// directly gives null when any of them is null (100m + null is null), so use
        /// GetValueOrDefault where 0 is wanted.
        /// </summary>
        private decimal? redditolavorosportivotd;

        public decimal? RedditoLavoroSportivoTD
        {
            get { return redditolavorosportivotd; }
            set
            {
                redditolavorosportivotd = value;
                OnPropertyChanged("RedditoLavoroSportivoTD");
            }
        }

        private decimal? redditolavorosportivou23td;

        public decimal? RedditoLavoroSportivoU23TD
        {
            get { return redditolavorosportivou23td; }
            set
            {
                redditolavorosportivou23td = value;
                OnPropertyChanged("RedditoLavoroSportivoU23TD");
            }
        }

        private decimal? redditolavorosportivopunto2;

        public decimal? RedditoLavoroSportivoPunto2
        {
            get { return redditolavorosportivopunto2; }
            set
            {
                redditolavorosportivopunto2 = value;
                OnPropertyChanged("RedditoLavoroSportivoPunto2");
            }
        }

        private decimal? redditoturisticoaltro;

        public decimal? RedditoTuristicoAltro
        {
            get { return redditoturisticoaltro; }
            set
            {
                redditoturisticoaltro = value;
                OnPropertyChanged("RedditoTuristicoAltro");
            }
        }

        /// <summary>
        /// The four Mance amounts are independent fields: setting one neither clears nor updates
        /// the others.
        /// </summary>
        private decimal? manceassoggettatealtro;

        public decimal? ManceAssoggettateAltro
        {
            get { return manceassoggettatealtro; }
            set
            {
                manceassoggettatealtro = value;
                OnPropertyChanged("ManceAssoggettateAltro");
            }
        }

        private decimal? manceimpostasostitutivaaltro;

        /// <summary>
        /// Stored as given, with no formula linking it to ManceAssoggettateAltro.
        /// </summary>
        public decimal? ManceImpostaSostitutivaAltro
        {
            get { return manceimpostasostitutivaaltro; }
            set
            {
                manceimpostasostitutivaaltro = value;
                OnPropertyChanged("ManceImpostaSostitutivaAltro");
            }
        }

        private decimal? manceimpostasostitutivasospesaaltro;

        public decimal? ManceImpostaSostitutivaSospesaAltro
        {
            get { return manceimpostasostitutivasospesaaltro; }
            set
            {
                manceimpostasostitutivasospesaaltro = value;
                OnPropertyChanged("ManceImpostaSostitutivaSospesaAltro");
            }
        }

        private decimal? manceordinariaaltro;

        public decimal? ManceOrdinariaAltro
        {
            get { return manceordinariaaltro; }
            set
            {
                manceordinariaaltro = value;
                OnPropertyChanged("ManceOrdinariaAltro");
            }
        }

        /// <summary>
        /// Compenso and the two ImpSost fields are not compared with or computed from each other,
        /// so callers keep any relation between them.
        /// </summary>
        private decimal? personalesanitariocompenso;

        public decimal? PersonaleSanitarioCompenso
        {
            get { return personalesanitariocompenso; }
            set
            {
                personalesanitariocompenso = value;
                OnPropertyChanged("PersonaleSanitarioCompenso");
            }
        }

        private decimal? personalesanitarioimpsost;

        public decimal? PersonaleSanitarioImpSost
        {
            get { return personalesanitarioimpsost; }
            set
            {
                personalesanitarioimpsost = value;
                OnPropertyChanged("PersonaleSanitarioImpSost");
            }
        }

        /// <summary>
        /// Independent of PersonaleSanitarioImpSost, and both can be set at once.
        /// </summary>
        private decimal? personalesanitarioimpsostsospesa;

        public decimal? PersonaleSanitarioImpSostSospesa
        {
            get { return personalesanitarioimpsostsospesa; }
            set
            {
                personalesanitarioimpsostsospesa = value;
                OnPropertyChanged("PersonaleSanitarioImpSostSospesa");
            }
        }

        /// <summary>
        /// Reddito, Erogata, NonErogata and Recuperata are held separately with no cross-check, so
        /// inconsistent values are accepted here.
        /// </summary>
        private decimal? indtredicesimareddito;

        public decimal? IndTredicesimaReddito
        {
            get { return indtredicesimareddito; }
            set
            {
                indtredicesimareddito = value;
                OnPropertyChanged("IndTredicesimaReddito");
            }
        }

        private decimal? indtredicesimaerogata;

        public decimal? IndTredicesimaErogata
        {
            get { return indtredicesimaerogata; }
            set
            {
                indtredicesimaerogata = value;
                OnPropertyChanged("IndTredicesimaErogata");
            }
        }

        private decimal? indtredicesimanonerogata;

        public decimal? IndTredicesimaNonErogata
        {
            get { return indtredicesimanonerogata; }
            set
            {
                indtredicesimanonerogata = value;
                OnPropertyChanged("IndTredicesimaNonErogata");
            }
        }

        private decimal? indtredicesimarecuperata;

        public decimal? IndTredicesimaRecuperata
        {
            get { return indtredicesimarecuperata; }
            set
            {
                indtredicesimarecuperata = value;
                OnPropertyChanged("IndTredicesimaRecuperata");
            }
        }

        /// <summary>
        /// The Altro variants are fields separate from the four above, and a value in one set is
        /// never copied into the other.
        /// </summary>
        private decimal? indtredicesimaredditoaltro;

        public decimal? IndTredicesimaRedditoAltro
        {
            get { return indtredicesimaredditoaltro; }
            set
            {
                indtredicesimaredditoaltro = value;
                OnPropertyChanged("IndTredicesimaRedditoAltro");
            }
        }

        private decimal? indtredicesimaerogataaltro;

        public decimal? IndTredicesimaErogataAltro
        {
            get { return indtredicesimaerogataaltro; }
            set
            {
                indtredicesimaerogataaltro = value;
                OnPropertyChanged("IndTredicesimaErogataAltro");
            }
        }

        private decimal? indtredicesimanonerogataaltro;

        public decimal? IndTredicesimaNonErogataAltro
        {
            get { return indtredicesimanonerogataaltro; }
            set
            {
                indtredicesimanonerogataaltro = value;
                OnPropertyChanged("IndTredicesimaNonErogataAltro");
            }
        }

        private decimal? indtredicesimarecuperataaltro;

        public decimal? IndTredicesimaRecuperataAltro
        {
            get { return indtredicesimarecuperataaltro; }
            set
            {
                indtredicesimarecuperataaltro = value;
                OnPropertyChanged("IndTredicesimaRecuperataAltro");
            }
        }

        /// <summary>
        /// The only text field among the amounts, stored as assigned with no length or format
        /// check.
        /// </summary>
        private string indtredicesimacodicefiscalealtro;

        public string IndTredicesimaCodiceFiscaleAltro
        {
            get { return indtredicesimacodicefiscalealtro; }
            set
            {
                indtredicesimacodicefiscalealtro = value;
                OnPropertyChanged("IndTredicesimaCodiceFiscaleAltro");
            }
        }

        /// <summary>
        /// A short?, so it holds a day count from -32768 to 32767, or null when none was entered.
        /// Negative values are not rejected.
        /// </summary>
        private short? indtredicesimagiorni;

        public short? IndTredicesimaGiorni
        {
            get { return indtredicesimagiorni; }
            set
            {
                indtredicesimagiorni = value;
                OnPropertyChanged("IndTredicesimaGiorni");
            }
        }

        /// <summary>
        /// Always null, so no object-level error is reported, only the indexer's per-column
        /// messages.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and then recomputed from both required fields on each call,
                // whatever column is asked. With IdTestata 5 and Rigo 0, this["IdTestata"] returns
                // null yet IsValid ends false.
                IsValid = true;
                string msgErroreCampoObbligatorio = "Campo obbligatorio";
                // Starts as null, which tells a binding that the asked column has no error.
                string errorMessage = null;

                // A header id of 0 counts as not set, so a line passes only when it is tied to a
                // header with a non-zero id.
                if (IdTestata == 0)
                {
                    IsValid = false;
                    if (columnName == "IdTestata")
                        errorMessage = msgErroreCampoObbligatorio;
                }
                // Checked separately from IdTestata, so both checks run and either can clear
                // IsValid in the same call.
                if (Rigo == 0)
                {
                    IsValid = false;
                    if (columnName == "Rigo")
                        errorMessage = msgErroreCampoObbligatorio;
                }
                // Holds the message only when the asked column is the one that failed, and null
                // otherwise.
                return errorMessage;
            }
        }
    }
}
