/*
 * Holds one contract record as a bindable model: ids and codes, count and divisor values, hour and
 * day quantities, sw flags, external code strings and four nullable TimeSpan limits. Every setter
 * stores the value and then calls OnPropertyChanged with the property's name, so no setter checks
 * what it is given. The limits in the Libreria attributes are only declared here, and the
 * IDataErrorInfo indexer checks nothing but Descrizione. Nullable types mark the values that may
 * be left unset, while Id, Codice, IdSettore and swEdilizia always hold a value.
 */
using System;
using System.ComponentModel;

namespace Contratti.Model
{
    /// <summary>
    /// Implements IDataErrorInfo so a WPF binding can ask for a message per property; each such
    /// query also rewrites IsValid from the base model as a side effect.
    /// </summary>
    public class Contratti : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int codice;
        public int Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        private string descrizione;
        /// <summary>
        /// Descrizione is the only field the validation indexer requires; a null or empty string
        /// marks the whole record invalid.
        /// </summary>
        [Libreria.LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        private int idsettore;
        public int IdSettore
        {
            get { return idsettore; }
            set
            {
                idsettore = value;
                OnPropertyChanged("IdSettore");
            }
        }

        /// <summary>
        /// Because NumeroMensilita is a byte?, it is either null or within 0–255; no narrower range
        /// is checked here.
        /// </summary>
        private byte? numeromensilita;
        public byte? NumeroMensilita
        {
            get { return numeromensilita; }
            set
            {
                numeromensilita = value;
                OnPropertyChanged("NumeroMensilita");
            }
        }

        private decimal? divisoreorario;
        /// <summary>
        /// The digit limits for DivisoreOrario sit in the Libreria attributes, and the setter
        /// itself accepts any decimal, including null and negative values.
        /// </summary>
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? DivisoreOrario
        {
            get { return divisoreorario; }
            set
            {
                divisoreorario = value;
                OnPropertyChanged("DivisoreOrario");
            }
        }

        private decimal? divisoregiornaliero;
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal? DivisoreGiornaliero
        {
            get { return divisoregiornaliero; }
            set
            {
                divisoregiornaliero = value;
                OnPropertyChanged("DivisoreGiornaliero");
            }
        }

        private decimal? oresettimanali;
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal? OreSettimanali
        {
            get { return oresettimanali; }
            set
            {
                oresettimanali = value;
                OnPropertyChanged("OreSettimanali");
            }
        }

        /// <summary>
        /// The hour quantities use short?, so each is null or within the short range, while the
        /// matching day quantities below are decimal? with digit attributes.
        /// </summary>
        private short? oreferie;
        public short? OreFerie
        {
            get { return oreferie; }
            set
            {
                oreferie = value;
                OnPropertyChanged("OreFerie");
            }
        }

        private short? oreexfestivita;
        public short? OreExFestivita
        {
            get { return oreexfestivita; }
            set
            {
                oreexfestivita = value;
                OnPropertyChanged("OreExFestivita");
            }
        }

        private short? orepermessi;
        public short? OrePermessi
        {
            get { return orepermessi; }
            set
            {
                orepermessi = value;
                OnPropertyChanged("OrePermessi");
            }
        }

        private decimal? giorniferie;
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal? GiorniFerie
        {
            get { return giorniferie; }
            set
            {
                giorniferie = value;
                OnPropertyChanged("GiorniFerie");
            }
        }

        private decimal? giorniexfestivita;
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal? GiorniExFestivita
        {
            get { return giorniexfestivita; }
            set
            {
                giorniexfestivita = value;
                OnPropertyChanged("GiorniExFestivita");
            }
        }

        private decimal? giornipermessi;
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal? GiorniPermessi
        {
            get { return giornipermessi; }
            set
            {
                giornipermessi = value;
                OnPropertyChanged("GiorniPermessi");
            }
        }

        /// <summary>
        /// The sw flags declared as bool? have three states, and null is distinct from false, so
        /// code that reads them has to decide how to treat an unset value.
        /// </summary>
        private bool? swpermessimeseintero;
        public bool? swPermessiMeseIntero
        {
            get { return swpermessimeseintero; }
            set
            {
                swpermessimeseintero = value;
                OnPropertyChanged("swPermessiMeseIntero");
            }
        }

        private bool? swriproporzionamentoferie;
        public bool? swRiproporzionamentoFerie
        {
            get { return swriproporzionamentoferie; }
            set
            {
                swriproporzionamentoferie = value;
                OnPropertyChanged("swRiproporzionamentoFerie");
            }
        }

        /// <summary>
        /// swEdilizia is a plain bool, unlike swAutomatismoEdilizia, so it can never be null.
        /// </summary>
        private bool swedilizia;
        public bool swEdilizia
        {
            get { return swedilizia; }
            set
            {
                swedilizia = value;
                OnPropertyChanged("swEdilizia");
            }
        }

        private bool? swautomatismoedilizia;
        public bool? swAutomatismoEdilizia
        {
            get { return swautomatismoedilizia; }
            set
            {
                swautomatismoedilizia = value;
                OnPropertyChanged("swAutomatismoEdilizia");
            }
        }

        private string tipoedilizia;
        /// <summary>
        /// TipoEdilizia, Codiceccnl, TipoEst, CodiceInpdap, CodiceUniemensRS and CodiceCNEL carry
        /// LunghezzaMax values of 2, 3, 1, 4, 6 and 4; CodiceUnilav has no such attribute.
        /// </summary>
        [Libreria.LunghezzaMax(2)]
        public string TipoEdilizia
        {
            get { return tipoedilizia; }
            set
            {
                tipoedilizia = value;
                OnPropertyChanged("TipoEdilizia");
            }
        }

        private string codiceccnl;
        [Libreria.LunghezzaMax(3)]
        public string Codiceccnl
        {
            get { return codiceccnl; }
            set
            {
                codiceccnl = value;
                OnPropertyChanged("Codiceccnl");
            }
        }

        /// <summary>
        /// The field already defaults to false, so this assignment changes no state; its only
        /// effect is the OnPropertyChanged call for swEdilizia during construction.
        /// </summary>
        public Contratti()
        {
            swEdilizia = false;
        }

        private string tipoest;
        [Libreria.LunghezzaMax(1)]
        public string TipoEst
        {
            get { return tipoest; }
            set
            {
                tipoest = value;
                OnPropertyChanged("TipoEst");
            }
        }

        private string codiceinpdap;
        [Libreria.LunghezzaMax(4)]
        public string CodiceInpdap
        {
            get { return codiceinpdap; }
            set
            {
                codiceinpdap = value;
                OnPropertyChanged("CodiceInpdap");
            }
        }

        /// <summary>
        /// The four TimeSpan? limits are stored as given, with null meaning no value; nothing here
        /// compares OraInizioNotturno with OraFineNotturno or keeps either within a day.
        /// </summary>
        private TimeSpan? orainizionotturno;

        public TimeSpan? OraInizioNotturno
        {
            get { return orainizionotturno; }
            set { orainizionotturno = value; OnPropertyChanged("OraInizioNotturno"); }
        }

        private TimeSpan? orafinenotturno;

        public TimeSpan? OraFineNotturno
        {
            get { return orafinenotturno; }
            set { orafinenotturno = value; OnPropertyChanged("OraFineNotturno"); }
        }

        private TimeSpan ? oralimitestraordinariosabato;

        public TimeSpan? OraLimiteStraordinarioSabato
        {
            get { return oralimitestraordinariosabato; }
            set { oralimitestraordinariosabato = value; OnPropertyChanged("OraLimiteStraordinarioSabato"); }
        }

        private TimeSpan? oralimitestraordinario;

        public TimeSpan? OraLimiteStraordinario
        {
            get { return oralimitestraordinario; }
            set { oralimitestraordinario = value; OnPropertyChanged("OraLimiteStraordinario"); }
        }

        private string codiceuniemensrs;
        [Libreria.LunghezzaMax(6)]
        public string CodiceUniemensRS

        {
            get { return codiceuniemensrs; }
            set { codiceuniemensrs = value; OnPropertyChanged("CodiceUniemensRS"); }
        }

        private string codiceunilav;

        public string CodiceUnilav
        {
            get { return codiceunilav; }
            set { codiceunilav = value; OnPropertyChanged("CodiceUnilav"); }
        }

        private string codicecnel;
        [Libreria.LunghezzaMax(4)]
        public string CodiceCNEL
        {
            get { return codicecnel; }
            set { codicecnel = value; OnPropertyChanged("CodiceCNEL"); }
        }

        private bool? swesclusione4novembre;

        public bool? swEsclusione4Novembre
        {
            get { return swesclusione4novembre; }
            set { swesclusione4novembre = value; OnPropertyChanged("swEsclusione4Novembre"); }
        }

        /// <summary>
        /// Returning null tells IDataErrorInfo there is no error for the object as a whole, so
        /// every message comes from the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true on every call and set false again only by the
                // Descrizione check below, so it reflects the record as of the latest query,
                // whichever column was asked.
                IsValid = true;
                string error = "Campo obbligatorio";
                string err = null;
                // Example: with Descrizione empty, asking for Codice returns null yet leaves
                // IsValid false, while asking for Descrizione returns the message. A Descrizione
                // made only of spaces passes, because IsNullOrEmpty does not trim.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") err = error;
                }

                return err;
            }
        }
    }
}
