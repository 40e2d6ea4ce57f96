/*
 * Holds one VAT row of a journal entry: code, taxable amount, tax, non-deductible percentages, two
 * flags, and a display description and rate. ImponibileIndetraibile and ImpostaIndetraibile are
 * recomputed on every read from Imponibile or Imposta and IndetraibilitaIva. The IndetraibilitaIva
 * setter raises change notifications for both, so bound views re-read them. The indexer requires
 * only IdPrimaNota and CodiceIva.
 */
using System.ComponentModel;

using Libreria;

namespace LibreriaContabilita.Model
{
    public class Primanotaiva : ZENRELORModel, IDataErrorInfo
    {
        private int id, idprimanota;
        private string codiceiva;
        /// <summary>
        /// Null means not entered. The derived non-deductible amounts then read as 0 rather than
        /// failing.
        /// </summary>
        private decimal? imponibile;
        private decimal? imposta;
        private decimal? indetraibilitaiva;
        private decimal? indetraibilitacosti;
        private bool? swstampabollato;
        private bool? swomaggio;
        private string descrizionecodiceiva;
        private decimal aliquota;
        /// <summary>
        /// These fields only keep the last computed value; each getter overwrites them before
        /// returning.
        /// </summary>
        private decimal imponibileindetraibile, impostaindetraibile;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdPrimaNota { get { return idprimanota; } set { idprimanota = value; OnPropertyChanged("IdPrimaNota"); } }
        [LunghezzaMax(10)]
        public string CodiceIva { get { return codiceiva; } set { codiceiva = value; OnPropertyChanged("CodiceIva"); } }
        [CifreIntere(8)][CifreDecimali(2)]
        public decimal? Imponibile { get { return imponibile; } set { imponibile = value; OnPropertyChanged("Imponibile"); } }
        [CifreIntere(8)][CifreDecimali(2)]
        public decimal? Imposta { get { return imposta; } set { imposta = value; OnPropertyChanged("Imposta"); } }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? IndetraibilitaIva 
        { 
            get { return indetraibilitaiva; } 
            set 
            { 
                indetraibilitaiva = value;
                OnPropertyChanged("IndetraibilitaIva");
                
                // The two derived properties have no input of their own to notify them. Without
                // these calls, a bound view would keep the old amounts after the percentage
                // changes.
                OnPropertyChanged("ImponibileIndetraibile");
                OnPropertyChanged("ImpostaIndetraibile"); 
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? IndetraibilitaCosti { get { return indetraibilitacosti; } set { indetraibilitacosti = value; OnPropertyChanged("IndetraibilitaCosti"); } }
        public bool? swStampaBollato { get { return swstampabollato; } set { swstampabollato = value; OnPropertyChanged("swStampaBollato"); } }
        public bool? swOmaggio { get { return swomaggio; } set { swomaggio = value; OnPropertyChanged("swOmaggio"); } }

        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                // Imponibile, Imposta and the percentages are not checked, so a row with both
                // amounts null still passes.
                IsValid = true;
                string ritorno = "Campo obbligatorio";
                string risultato = null;

                // Zero counts as missing, because the id defaults to 0 until the line is tied to
                // bridator journal entry.
                if (this.IdPrimaNota == 0) { IsValid = false; if (columnName == "IdPrimaNota") risultato = ritorno; }
                if (string.IsNullOrEmpty(this.CodiceIva)) { IsValid = false; if (columnName == "CodiceIva") risultato = ritorno; }

                return risultato;
            }
        }


        public string DescrizioneCodiceIva { get { return descrizionecodiceiva; } set { descrizionecodiceiva = value; OnPropertyChanged("DescrizioneCodiceIva"); } }
        /// <summary>
        /// Aliquota and DescrizioneCodiceIva are set separately and are not looked up from
        /// CodiceIva here.
        /// </summary>
        public decimal Aliquota { get { return aliquota; } set { aliquota = value; OnPropertyChanged("Aliquota"); } }
        public decimal ImponibileIndetraibile
        {
            get
            {
                // The value is reset to 0 and then, when both inputs are present, set to
                // Imponibile × IndetraibilitaIva / 100, passed to Arrotonda with 2. For example,
                // 1000 at 40 gives 400. A value given to the setter lasts only until the next
                // read, which recomputes it.
                imponibileindetraibile = 0;

                if (Imponibile != null && IndetraibilitaIva != null)
                    imponibileindetraibile = Libreria.FunzioniNumeriche.Arrotonda((decimal)Imponibile * (decimal)IndetraibilitaIva / 100, 2);

                return imponibileindetraibile;
            }
            set
            {
                imponibileindetraibile = value;
                this.OnPropertyChanged("ImponibileIndetraibile");
            }
        }


        public decimal ImpostaIndetraibile
        {
            get
            {
                // Works like ImponibileIndetraibile but on Imposta. For example, Imposta 220 with
                // IndetraibilitaIva 50 gives 110 before Arrotonda. A null Imposta or percentage
                // yields 0.
                impostaindetraibile = 0;

                if (Imposta != null && IndetraibilitaIva != null)
                    impostaindetraibile = Libreria.FunzioniNumeriche.Arrotonda((decimal)Imposta * (decimal)IndetraibilitaIva / 100, 2);

                return impostaindetraibile;
            }
            set
            {
                impostaindetraibile = value;
                this.OnPropertyChanged("ImpostaIndetraibile");
            }
        }
    }
}
