/*
 * Holds one VAT code row for editing: every property is backed by a private field of the same
 * type, and its setter stores the value and then notifies. The nullable types (decimal?, int?,
 * byte?, bool?) let a field stay empty, while Ventilazione, CalcoloProRata and
 * AutofatturaReverseCharge are plain bool and read false until set. The LunghezzaMax, CifreIntere
 * and CifreDecimali attributes are only declarations on the properties; no setter checks length,
 * digits or range.
 */
using Libreria;

namespace Conto.Model
{
    /// <summary>
    /// VAT code record bound to the UI; every setter raises PropertyChanged with the exact property
    /// name, so a renamed property must get bridator string renamed too or bindings stop refreshing.
    /// </summary>
    public class Codiciiva : ZENRELORModel
    {
        string codice;
        string descrizione;
        decimal? aliquota;
        string articoloesenzione;
        decimal? ivaindetraibile;
        decimal? costoindetraibile;
        int? numerocontropartita;
        bool ventilazione;
        bool calcoloprorata;
        bool autofatturareversecharge;
        byte? tipooperazione;
        bool? tipointrastat;
        byte? plafondacquisti;
        byte? plafondvendite;
        byte? comunicazionedatiivavendite;
        byte? comunicazionedatiivaacquisti;
        byte? rimborsocreditotrimestrale;
        string agenziaviaggi;
        string beniusati;
        byte? percentualebeniusati;
        decimal? agricolturacompensazione;
        bool? agricolturaivateorica;
        bool? precaricato;

        /// <summary>
        /// The setter accepts any string here, including null or one longer than the LunghezzaMax
        /// value.
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice 
        {
            get 
            {
                return codice;
            }

            set 
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get 
            {
                return descrizione;
            }

            set 
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// The decimal is stored exactly as given, with no rounding to two places and no range
        /// check in the setter.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Aliquota
        {
            get 
            {
                return aliquota;
            }

            set 
            {
                aliquota = value;
                OnPropertyChanged("Aliquota");
            }
        }
        [LunghezzaMax(25)]
        public string ArticoloEsenzione
        {
            get 
            {
                return articoloesenzione;
            }

            set 
            {
                articoloesenzione = value;
                OnPropertyChanged("ArticoloEsenzione");
            }
        }
        /// <summary>
        /// Unlike Aliquota, this field and CostoIndetraibile declare three integer digits.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? IvaIndetraibile
        {
            get 
            {
                return ivaindetraibile;
            }

            set 
            {
                ivaindetraibile = value;
                OnPropertyChanged("IvaIndetraibile");
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? CostoIndetraibile
        {
            get 
            {
                return costoindetraibile;
            }

            set 
            {
                costoindetraibile = value;
                OnPropertyChanged("CostoIndetraibile");
            }
        }
        /// <summary>
        /// The attribute declares two integer digits, but the int? type and the setter accept
        /// larger values; for example, 150 is stored unchanged.
        /// </summary>
        [CifreIntere(2)]
        public int? NumeroContropartita
        {
            get 
            {
                return numerocontropartita;
            }

            set 
            {
                numerocontropartita = value;
                OnPropertyChanged("NumeroContropartita");
            }
        }
        /// <summary>
        /// Plain bool, so there is no empty state: an unset record reads false rather than null.
        /// </summary>
        public bool Ventilazione
        {
            get 
            {
                return ventilazione;
            }

            set 
            {
                ventilazione = value;
                OnPropertyChanged("Ventilazione");
            }
        }
        public bool CalcoloProRata
        {
            get 
            {
                return calcoloprorata;
            }

            set 
            {
                calcoloprorata = value;
                OnPropertyChanged("CalcoloProRata");
            }
        }
        public bool AutofatturaReverseCharge
        {
            get 
            {
                return autofatturareversecharge;
            }

            set 
            {
                autofatturareversecharge = value;
                OnPropertyChanged("AutofatturaReverseCharge");
            }
        }
        /// <summary>
        /// The byte? type already limits values to 0 through 255 or null; CifreIntere(1) is
        /// declared on top of that, and the setter does not enforce it.
        /// </summary>
        [CifreIntere(1)]
        public byte? TipoOperazione
        {
            get 
            {
                return tipooperazione;
            }

            set 
            {
                tipooperazione = value;
                OnPropertyChanged("TipoOperazione");
            }
        }
        /// <summary>
        /// Being bool?, this has three states (null, true and false), so checks must handle null
        /// separately from false.
        /// </summary>
        public bool? TipoIntrastat
        {
            get 
            {
                return tipointrastat;
            }

            set 
            {
                tipointrastat = value;
                OnPropertyChanged("TipoIntrastat");
            }
        }
        /// <summary>
        /// This and the next four byte? properties carry no attributes, so only the byte range of 0
        /// to 255, or null, bounds them.
        /// </summary>
        public byte? PlafondAcquisti
        {
            get 
            {
                return plafondacquisti;
            }

            set 
            {
                plafondacquisti = value;
                OnPropertyChanged("PlafondAcquisti");
            }
        }
        public byte? PlafondVendite
        {
            get 
            {
                return plafondvendite;
            }

            set 
            {
                plafondvendite = value;
                OnPropertyChanged("PlafondVendite");
            }
        }
        public byte? ComunicazioneDatiIvaVendite
        {
            get 
            {
                return comunicazionedatiivavendite;
            }

            set 
            {
                comunicazionedatiivavendite = value;
                OnPropertyChanged("ComunicazioneDatiIvaVendite");
            }
        }
        public byte? ComunicazioneDatiIvaAcquisti
        {
            get 
            {
                return comunicazionedatiivaacquisti;
            }

            set 
            {
                comunicazionedatiivaacquisti = value;
                OnPropertyChanged("ComunicazioneDatiIvaAcquisti");
            }
        }
        public byte? RimborsoCreditoTrimestrale
        {
            get 
            {
                return rimborsocreditotrimestrale;
            }

            set 
            {
                rimborsocreditotrimestrale = value;
                OnPropertyChanged("RimborsoCreditoTrimestrale");
            }
        }
        /// <summary>
        /// Declared as a one-character string, the same as BeniUsati below.
        /// </summary>
        [LunghezzaMax(1)]
        public string AgenziaViaggi
        {
            get 
            {
                return agenziaviaggi;
            }

            set 
            {
                agenziaviaggi = value;
                OnPropertyChanged("AgenziaViaggi");
            }
        }
        [LunghezzaMax(1)]
        public string BeniUsati
        {
            get 
            {
                return beniusati;
            }

            set 
            {
                beniusati = value;
                OnPropertyChanged("BeniUsati");
            }
        }
        /// <summary>
        /// This is a byte? with two declared integer digits; the setter would still store any byte
        /// up to 255.
        /// </summary>
        [CifreIntere(2)]
        public byte? PercentualeBeniUsati
        {
            get 
            {
                return percentualebeniusati;
            }

            set 
            {
                percentualebeniusati = value;
                OnPropertyChanged("PercentualeBeniUsati");
            }
        }
        /// <summary>
        /// Declares two integer and two decimal digits, the same as Aliquota.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? AgricolturaCompensazione
        {
            get 
            {
                return agricolturacompensazione;
            }

            set 
            {
                agricolturacompensazione = value;
                OnPropertyChanged("AgricolturaCompensazione");
            }
        }
        public bool? AgricolturaIvaTeorica
        {
            get 
            {
                return agricolturaivateorica;
            }

            set 
            {
                agricolturaivateorica = value;
                OnPropertyChanged("AgricolturaIvaTeorica");
            }
        }
        /// <summary>
        /// A nullable flag: null here means not set, which differs from an explicit false.
        /// </summary>
        public bool? Precaricato
        {
            get 
            {
                return precaricato;
            }

            set 
            {
                precaricato = value;
                OnPropertyChanged("Precaricato");
            }
        }
    }
}
