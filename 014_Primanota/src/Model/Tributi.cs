/*
 * Holds one tax row and reports required-field errors through IDataErrorInfo. Each property wraps
 * a private field, and its setter stores the value and then calls OnPropertyChanged with the
 * property's name, even when the value is unchanged. On every lookup, the indexer re-runs all
 * required-field checks and sets IsValid for the whole row, which is inherited because this class
 * does not declare it. It then returns the message only for the column requested. LunghezzaMax,
 * CifreIntere and CifreDecimali are declared on properties but are not checked by this class.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Primanota.Model
{
    public class Tributi : ZENRELORModel, IDataErrorInfo
    {
        #region INTERFACCIA
        /// <summary>
        /// Always null, because there is no row-level message; errors are reported only per column
        /// through the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Runs all eight checks on each call, whatever column is asked for, so IsValid reflects
        /// the whole row after any lookup. Example: with only Anno 0 and Codice empty, asking for
        /// Codice returns the message and asking for Mese returns null, yet IsValid ends false both
        /// times.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first, so a row that has been corrected since the last lookup becomes
                // valid again; any failing check below sets it back to false.
                IsValid = true;
                // The same text is used for every failing field and is returned only for the
                // requested column.
                string messaggio = "Campo obbligatorio";
                string ris = null;
                // Numeric fields count as missing when they are 0, so 0 is never a valid value for
                // IdAzienda, Anno, Mese or Importo.
                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdAzienda))
                        ris = messaggio;
                }
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Anno))
                        ris = messaggio;
                }
                if (Mese == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Mese))
                        ris = messaggio;
                }
                // String fields count as missing when null or empty, so a string of spaces passes.
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == nameof(Tipo))
                        ris = messaggio;
                }
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == nameof(Codice))
                        ris = messaggio;
                }
                if (string.IsNullOrEmpty(Provenienza ))
                {
                    IsValid = false;
                    if (columnName == nameof(Provenienza))
                        ris = messaggio;
                }
                // Only exactly zero fails, so negative amounts pass this check.
                if (Importo == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Importo))
                        ris = messaggio;
                }
                if (string.IsNullOrEmpty(TipoImporto))
                {
                    IsValid = false;
                    if (columnName == nameof(TipoImporto))
                        ris = messaggio;
                }
                // Null means the requested column passed or is not one of the eight checked, so
                // columns such as Ente or Matricola never show an error.
                return ris;
            }

        }
        #endregion
        #region Proprietà
        /// <summary>
        /// Backing fields are written only through their properties; assigning a field directly
        /// would skip OnPropertyChanged.
        /// </summary>
        private int id;
        private Int16 idazienda;
        private int anno;
        private int mese;
        private string tipo;
        private string codice;
        private int? ente;
        private string sederegione;
        private string matricola;
        private string periododa;
        private string periodoa;
        private string provenienza;
        private int? idprovenienza;
        private int? numerorata;
        private int? numerorate;
        private decimal importo;
        private string tipoimporto;
        private int? numerodelega;
        private int? numeroimmobili;
        private bool? swravvedimento;
        private bool? swimmobilivariati;
        private bool? swacconto;
        private bool? swsaldo;
        private decimal? detrazioneabitazione;
        private ObservableCollection<Tributiutilizzo> utilizzo;

        /// <summary>
        /// The setters store the value first and notify afterwards, so a listener that reads the
        /// property during OnPropertyChanged sees the new value.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Int16, unlike the other ids here, so values above 32767 cannot be held.
        /// </summary>
        public Int16 IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        /// <summary>
        /// CifreIntere(4) is declared, but the indexer only checks that Anno is nonzero.
        /// </summary>
        [CifreIntere(4)]
        public int Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        /// <summary>
        /// Only a zero Mese is rejected; nothing in this class limits it to 1 through 12.
        /// </summary>
        [CifreIntere(2)]
        public int Mese
        {
            get { return mese; }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }

        [LunghezzaMax(2)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        [LunghezzaMax(4)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [CifreIntere(1)]
        public int? Ente
        {
            get { return ente; }
            set
            {
                ente = value;
                OnPropertyChanged("Ente");
            }
        }

        [LunghezzaMax(5)]
        public string SedeRegione
        {
            get { return sederegione; }
            set
            {
                sederegione = value;
                OnPropertyChanged("SedeRegione");
            }
        }

        [LunghezzaMax(17)]
        public string Matricola
        {
            get { return matricola; }
            set
            {
                matricola = value;
                OnPropertyChanged("Matricola");
            }
        }

        /// <summary>
        /// PeriodoDa and PeriodoA are strings with LunghezzaMax(8), and nothing here parses or
        /// compares them.
        /// </summary>
        [LunghezzaMax(8)]
        public string PeriodoDa
        {
            get { return periododa; }
            set
            {
                periododa = value;
                OnPropertyChanged("PeriodoDa");
            }
        }

        [LunghezzaMax(8)]
        public string PeriodoA
        {
            get { return periodoa; }
            set
            {
                periodoa = value;
                OnPropertyChanged("PeriodoA");
            }
        }

        /// <summary>
        /// Required by the indexer and declared with LunghezzaMax(1), while Tributiutilizzo
        /// declares its Provenienza with LunghezzaMax(2).
        /// </summary>
        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }

        public int? IdProvenienza
        {
            get { return idprovenienza; }
            set
            {
                idprovenienza = value;
                OnPropertyChanged("IdProvenienza");
            }
        }

        /// <summary>
        /// NumeroRata and NumeroRate are independent nullable values, and nothing checks that the
        /// first does not exceed the second.
        /// </summary>
        public int? NumeroRata
        {
            get { return numerorata; }
            set
            {
                numerorata = value;
                OnPropertyChanged("NumeroRata");
            }
        }

        public int? NumeroRate
        {
            get { return numerorate; }
            set
            {
                numerorate = value;
                OnPropertyChanged("NumeroRate");
            }
        }

        /// <summary>
        /// Required and non-nullable, so a new row starts at 0 and fails validation until an amount
        /// is set.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        [LunghezzaMax(2)]
        public string TipoImporto
        {
            get { return tipoimporto; }
            set
            {
                tipoimporto = value;
                OnPropertyChanged("TipoImporto");
            }
        }

        public int? NumeroDelega
        {
            get { return numerodelega; }
            set
            {
                numerodelega = value;
                OnPropertyChanged("NumeroDelega");
            }
        }

        [CifreIntere(2)]
        public int? NumeroImmobili
        {
            get { return numeroimmobili; }
            set
            {
                numeroimmobili = value;
                OnPropertyChanged("NumeroImmobili");
            }
        }

        /// <summary>
        /// The sw-prefixed flags are independent nullable bools, so swAcconto and swSaldo can both
        /// be true or both be null at once.
        /// </summary>
        public bool? swRavvedimento
        {
            get { return swravvedimento; }
            set
            {
                swravvedimento = value;
                OnPropertyChanged("swRavvedimento");
            }
        }

        public bool? swImmobiliVariati
        {
            get { return swimmobilivariati; }
            set
            {
                swimmobilivariati = value;
                OnPropertyChanged("swImmobiliVariati");
            }
        }

        public bool? swAcconto
        {
            get { return swacconto; }
            set
            {
                swacconto = value;
                OnPropertyChanged("swAcconto");
            }
        }

        public bool? swSaldo
        {
            get { return swsaldo; }
            set
            {
                swsaldo = value;
                OnPropertyChanged("swSaldo");
            }
        }

        /// <summary>
        /// Optional amount with CifreIntere(4) and CifreDecimali(2) declared; the indexer does not
        /// check it.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? DetrazioneAbitazione
        {
            get { return detrazioneabitazione; }
            set
            {
                detrazioneabitazione = value;
                OnPropertyChanged("DetrazioneAbitazione");
            }
        }

        /// <summary>
        /// The collection starts as null. Replacing it raises a change for Utilizzo, but adding or
        /// removing items in it does not go through this setter.
        /// </summary>
        public ObservableCollection<Tributiutilizzo> Utilizzo
        {
            get { return utilizzo; }
            set
            {
                utilizzo = value;
                OnPropertyChanged("Utilizzo");
            }
        }

        #endregion

    }
}
