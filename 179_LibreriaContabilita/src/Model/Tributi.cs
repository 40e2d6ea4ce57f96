/*
 * Bindable record of one tax payment line: company, year and month, a Tipo and Codice, optional
 * office and period references, instalment numbers, amount, flags and optional deduction and
 * interest figures. Each setter stores the value and then calls OnPropertyChanged with the
 * property's name. Through IDataErrorInfo, the indexer checks eight required fields on every call
 * and sets the inherited IsValid for the whole object. It returns "Campo obbligatorio" only for
 * the column being asked about, and only when that column fails its check.
 */
using Libreria;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using GestioneAnagrafica.Model;

namespace LibreriaContabilita.Model
{
    public class Tributi : ZENRELORModel, IDataErrorInfo
    {
        #region Variabili di istanza
        private int id;
        /// <summary>
        /// A short, unlike the int keys used elsewhere, so values beyond the short range cannot be
        /// stored. The indexer treats 0 as missing.
        /// </summary>
        private short idazienda;
        private int anno;
        private int mese;
        private string tipo;
        private string codice;
        private int? ente;
        private string sederegione;
        private string matricola;
        /// <summary>
        /// Both period bounds are strings rather than dates, so this class does no ordering or
        /// date-format checking between PeriodoDa and PeriodoA.
        /// </summary>
        private string periododa;
        private string periodoa;
        private string provenienza;
        /// <summary>
        /// Nullable and not checked, so a row can name a Provenienza without an IdProvenienza.
        /// </summary>
        private int? idprovenienza;
        /// <summary>
        /// NumeroRata and NumeroRate are independent nullable values. Nothing checks that the rata
        /// number stays within the number of rate, so 5 of 3 is accepted.
        /// </summary>
        private int? numerorata;
        private int? numerorate;
        private decimal importo;
        private string tipoimporto;
        private int? numerodelega;
        private int? numeroimmobili;
        /// <summary>
        /// The four sw flags are independent three-state values. For example, swAcconto and swSaldo
        /// can both be true at once, and null is a separate state from false.
        /// </summary>
        private bool? swravvedimento;
        private bool? swimmobilivariati;
        private bool? swacconto;
        private bool? swsaldo;
        /// <summary>
        /// Both optional amounts are nullable and left out of validation, so null and 0 both pass.
        /// </summary>
        private decimal? detrazioneabitazione;
        private decimal? interessi;
        #endregion

        #region Proprietà
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                // The literal must match the property name exactly. Renaming the property without
                // changing this string sends notifications under the old name.
                OnPropertyChanged("Id");
            }
        }

        public short IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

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

        /// <summary>
        /// A nullable int with no required check, so null is accepted.
        /// </summary>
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
        /// The only required amount: it is non-nullable and validated below, while
        /// DetrazioneAbitazione and Interessi are optional.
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

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Interessi
        {
            get { return interessi; }
            set
            {
                interessi = value;
                OnPropertyChanged("Interessi");
            }
        }
        #endregion

        #region IDataErrorInfo Members
        public string Error
        {
            // Il meccanismo di WPF software gli errori di validazione richiede solo 
            // di implementare l'indexer di questa interfaccia. Non useremo questa 
            // proprietà ed implementiamo la proprietà che restituisce sempre null
            get
            {
                return null;
            }
        }
        public string this[string columnName]
        {
            get
            {
                // Starts valid and re-evaluates every rule regardless of columnName, so after any
                // call IsValid describes the whole record. For example, with Tipo null and Codice
                // "1001", asking for "Codice" returns null while IsValid becomes false.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string result = null;
                #region Validation
                // A short is compared with the int literal 0, so only an exact 0 counts as
                // missing. Negative ids pass.
                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda")
                        result = messaggio;
                }

                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno")
                        result = messaggio;
                }

                // Only zero is rejected, so a Mese of 13 passes this indexer. The same holds for
                // Anno, where any non-zero year is accepted.
                if (Mese == 0)
                {
                    IsValid = false;
                    if (columnName == "Mese")
                        result = messaggio;
                }

                // IsNullOrEmpty does not trim, so a Tipo made only of spaces counts as present.
                // The same applies to Codice, Provenienza and TipoImporto.
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo")
                        result = messaggio;
                }

                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        result = messaggio;
                }

                if (string.IsNullOrEmpty(Provenienza))
                {
                    IsValid = false;
                    if (columnName == "Provenienza")
                        result = messaggio;
                }

                // Exact zero counts as missing. A negative Importo such as -20.00 is accepted.
                if (Importo == decimal.Zero)
                {
                    IsValid = false;
                    if (columnName == "Importo")
                        result = messaggio;
                }

                if (string.IsNullOrEmpty(TipoImporto))
                {
                    IsValid = false;
                    if (columnName == "TipoImporto")
                        result = messaggio;
                }

                #endregion
                // Each rule can only set result for its own column name, so at most one message
                // comes back. Columns without a rule, such as Ente or Matricola, always get null.
                return result;
            }
        }

        #endregion

    }
}
