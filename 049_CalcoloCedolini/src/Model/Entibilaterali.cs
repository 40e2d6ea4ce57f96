/*
 * Holds one record of the type referenced by Aziendeattivita.EnteBilaterale, as a bindable model.
 * Each setter stores its value and calls OnPropertyChanged with the property's own name, with no
 * equality check and no cross-field rule. Each side has a full amount and a separate part-time
 * amount, alongside OrePartTime. Nothing in this class computes with these values; it only stores
 * them. Limits appear only as LunghezzaMax, CifreIntere and CifreDecimali attributes, which no
 * setter applies.
 */
using CalcoloCedolini.VVModel;
using Libreria;

namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Template per la gestione di Entibilaterali in formato VM.
    /// </summary>
    public class Entibilaterali : ZENRELORModel
    {
        /// <summary>
        /// Joint body with bridator contribution rules: percentages and fixed amounts for company and
        /// employee, with separate part-time amounts.
        /// </summary>
        private int id;
        /// <summary>
        /// Codice and Descrizione are non-nullable strings left null until assigned.
        /// </summary>
        private string codice;
        private string descrizione;
        private string? contocorrentepostale;
        private string? indirizzopostale;
        private string? descrizioneaggiuntiva;
        /// <summary>
        /// Three IBAN slots are kept as separate fields rather than a list; each is nullable and
        /// independent of the others.
        /// </summary>
        private string? iban1;
        private string? iban2;
        private string? iban3;
        private string? codicef24;
        /// <summary>
        /// Every percentage and amount is a decimal?, so null (not set) stays distinct from 0.
        /// </summary>
        private decimal? percentualeazienda;
        private decimal? percentualedipendente;
        /// <summary>
        /// A byte?, so BaseImponibile holds 0 to 255, or null.
        /// </summary>
        private byte? baseimponibile;
        private decimal? percentualesolidarieta;
        private decimal? importoazienda;
        private decimal? importodipendente;
        /// <summary>
        /// MeseEffettuazione has no attribute, so the setter takes any int unchanged.
        /// </summary>
        private int? meseeffettuazione;
        private decimal? importoaziendaparttime;
        private decimal? importodipendenteparttime;
        private int? oreparttime;
        private string? tipopercentualesolidarieta;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [LunghezzaMax(40)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        [LunghezzaMax(10)]
        public string? ContoCorrentePostale
        {
            get { return contocorrentepostale; }
            set
            {
                contocorrentepostale = value;
                OnPropertyChanged("ContoCorrentePostale");
            }
        }

        [LunghezzaMax(40)]
        public string? IndirizzoPostale
        {
            get { return indirizzopostale; }
            set
            {
                indirizzopostale = value;
                OnPropertyChanged("IndirizzoPostale");
            }
        }

        [LunghezzaMax(40)]
        public string? DescrizioneAggiuntiva
        {
            get { return descrizioneaggiuntiva; }
            set
            {
                descrizioneaggiuntiva = value;
                OnPropertyChanged("DescrizioneAggiuntiva");
            }
        }

        /// <summary>
        /// LunghezzaMax(27) matches the length of an Italian IBAN; shorter IBANs fit, while IBANs
        /// from countries with longer formats exceed it.
        /// </summary>
        [LunghezzaMax(27)]
        public string? Iban1
        {
            get { return iban1; }
            set
            {
                iban1 = value;
                OnPropertyChanged("Iban1");
            }
        }

        [LunghezzaMax(27)]
        public string? Iban2
        {
            get { return iban2; }
            set
            {
                iban2 = value;
                OnPropertyChanged("Iban2");
            }
        }

        [LunghezzaMax(27)]
        public string? Iban3
        {
            get { return iban3; }
            set
            {
                iban3 = value;
                OnPropertyChanged("Iban3");
            }
        }

        [LunghezzaMax(4)]
        public string? CodiceF24
        {
            get { return codicef24; }
            set
            {
                codicef24 = value;
                OnPropertyChanged("CodiceF24");
            }
        }

        /// <summary>
        /// With CifreIntere(2) and CifreDecimali(2), a value such as 12.50 matches the declared
        /// pattern, while 100.00 has three integer digits; the setter stores either unchanged.
        /// </summary>
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? PercentualeAzienda
        {
            get { return percentualeazienda; }
            set
            {
                percentualeazienda = value;
                OnPropertyChanged("PercentualeAzienda");
            }
        }

        [CifreIntere(2), CifreDecimali(2)]
        public decimal? PercentualeDipendente
        {
            get { return percentualedipendente; }
            set
            {
                percentualedipendente = value;
                OnPropertyChanged("PercentualeDipendente");
            }
        }

        public byte? BaseImponibile
        {
            get { return baseimponibile; }
            set
            {
                baseimponibile = value;
                OnPropertyChanged("BaseImponibile");
            }
        }

        /// <summary>
        /// Allows three integer digits, one more than the company and employee percentages, so
        /// 100.00 fits its declared pattern.
        /// </summary>
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? PercentualeSolidarieta
        {
            get { return percentualesolidarieta; }
            set
            {
                percentualesolidarieta = value;
                OnPropertyChanged("PercentualeSolidarieta");
            }
        }

        /// <summary>
        /// The company amount allows five integer digits, up to 99999.99, against three for the
        /// employee amount, up to 999.99; the same split repeats for the part-time pair.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ImportoAzienda
        {
            get { return importoazienda; }
            set
            {
                importoazienda = value;
                OnPropertyChanged("ImportoAzienda");
            }
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoDipendente
        {
            get { return importodipendente; }
            set
            {
                importodipendente = value;
                OnPropertyChanged("ImportoDipendente");
            }
        }

        public int? MeseEffettuazione
        {
            get { return meseeffettuazione; }
            set
            {
                meseeffettuazione = value;
                OnPropertyChanged("MeseEffettuazione");
            }
        }

        /// <summary>
        /// The part-time amounts are separate fields; nothing here derives them from the full
        /// amounts or from OrePartTime.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ImportoAziendaPartTime
        {
            get { return importoaziendaparttime; }
            set
            {
                importoaziendaparttime = value;
                OnPropertyChanged("ImportoAziendaPartTime");
            }
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoDipendentePartTime
        {
            get { return importodipendenteparttime; }
            set
            {
                importodipendenteparttime = value;
                OnPropertyChanged("ImportoDipendentePartTime");
            }
        }

        [CifreIntere(3)]
        public int? OrePartTime
        {
            get { return oreparttime; }
            set
            {
                oreparttime = value;
                OnPropertyChanged("OrePartTime");
            }
        }

        /// <summary>
        /// An unconstrained string stored next to PercentualeSolidarieta; neither setter reads the
        /// other.
        /// </summary>
        public string? TipoPercentualeSolidarieta
        {
            get { return tipopercentualesolidarieta; }
            set
            {
                tipopercentualesolidarieta = value;
                OnPropertyChanged("TipoPercentualeSolidarieta");
            }
        }

    }
}
