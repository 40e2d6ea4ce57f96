/*
 * Plain data holder for a joint labour body: codes, descriptions, payment references, contribution
 * rates and amounts, each in a private field behind a property that stores the value and then
 * notifies, with nothing computed.
 */
using System;
using Libreria;

#pragma warning disable 1591

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Joint labour body with bridator postal and bank details, F24 code and contribution rates. Setters
    /// notify only the property that was set.
    /// </summary>
    public class Entibilaterali : ZENRELORModel
    {
        /// <summary>
        /// Nothing is derived from these fields, so every property read returns exactly the value
        /// last set, or the type's default when never set.
        /// </summary>
        private int id;
        private string codice;
        private string descrizione;
        private string contocorrentepostale;
        private string indirizzopostale;
        private string descrizioneaggiuntiva;
        /// <summary>
        /// Three bank account slots with the same 27-character limit; the code treats them as
        /// independent, and any of them may be null.
        /// </summary>
        private string iban1;
        private string iban2;
        private string iban3;
        private string codicef24;
        private decimal? percentualeazienda;
        private decimal? percentualedipendente;
        /// <summary>
        /// Byte is the same type as byte, so this field matches the byte? property that exposes it.
        /// </summary>
        private Byte? baseimponibile;
        private decimal? percentualesolidarieta;
        private decimal? importoazienda;
        private decimal? importodipendente;
        private int? meseeffettuazione;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        [LunghezzaMax(10)]
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        [LunghezzaMax(40)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        [LunghezzaMax(10)]
        public string ContoCorrentePostale { get { return contocorrentepostale; } set { contocorrentepostale = value; OnPropertyChanged("ContoCorrentePostale"); } }
        [LunghezzaMax(40)]
        public string IndirizzoPostale { get { return indirizzopostale; } set { indirizzopostale = value; OnPropertyChanged("IndirizzoPostale"); } }
        [LunghezzaMax(40)]
        public string DescrizioneAggiuntiva { get { return descrizioneaggiuntiva; } set { descrizioneaggiuntiva = value; OnPropertyChanged("DescrizioneAggiuntiva"); } }
        [LunghezzaMax(27)]
        public string Iban1 { get { return iban1; } set { iban1 = value; OnPropertyChanged("Iban1"); } }
        [LunghezzaMax(27)]
        public string Iban2 { get { return iban2; } set { iban2 = value; OnPropertyChanged("Iban2"); } }
        [LunghezzaMax(27)]
        public string Iban3 { get { return iban3; } set { iban3 = value; OnPropertyChanged("Iban3"); } }
        /// <summary>
        /// Four-character limit on the F24 code, the same limit used for the code strings in
        /// Settoricontributi.
        /// </summary>
        [LunghezzaMax(4)]
        public string CodiceF24 { get { return codicef24; } set { codicef24 = value; OnPropertyChanged("CodiceF24"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? PercentualeAzienda { get { return percentualeazienda; } set { percentualeazienda = value; OnPropertyChanged("PercentualeAzienda"); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? PercentualeDipendente { get { return percentualedipendente; } set { percentualedipendente = value; OnPropertyChanged("PercentualeDipendente"); } }
        public byte? BaseImponibile { get { return baseimponibile; } set { baseimponibile = value; OnPropertyChanged("BaseImponibile"); } }
        /// <summary>
        /// Allows three integer digits, one more than the two percentages above.
        /// </summary>
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? PercentualeSolidarieta { get { return percentualesolidarieta; } set { percentualesolidarieta = value; OnPropertyChanged("PercentualeSolidarieta"); } }
        /// <summary>
        /// The company amount allows five integer digits while the employee amount below allows
        /// three; as elsewhere these are attributes, and the setters accept any decimal.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ImportoAzienda { get { return importoazienda; } set { importoazienda = value; OnPropertyChanged("ImportoAzienda"); } }
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoDipendente { get { return importodipendente; } set { importodipendente = value; OnPropertyChanged("ImportoDipendente"); } }
        /// <summary>
        /// Nullable. The code puts no limit on bridator range.
        /// </summary>
        public int? MeseEffettuazione { get { return meseeffettuazione; } set { meseeffettuazione = value; OnPropertyChanged("MeseEffettuazione"); } }
    }
}
