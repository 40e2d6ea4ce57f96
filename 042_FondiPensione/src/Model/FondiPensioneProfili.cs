/*
 * Bindable model of one contribution profile of a pension fund, with nullable rates, amounts,
 * flags and calculation bases; FondiPensioneProvider copies these fields to and from the database
 * entity. Every setter stores the value and raises OnPropertyChanged with the property name. The
 * IDataErrorInfo indexer recomputes the inherited IsValid flag on every call from two rules: no
 * percentage may exceed 100, and a nonzero company or employee percentage needs its matching
 * calculation base. Only the first rule produces messages, each shown solely on its own column.
 */
using Libreria;
using System.ComponentModel;

namespace FondiPensione.Model
{
    public class FondiPensioneProfili : ZENRELORModel, IDataErrorInfo
    {

        #region campi 
        private int id;
        private int idfondipensione;
        private string descrizione;

        private decimal? percentualetfr;

        private decimal? percentualeazienda;
        private decimal? percentualedipendente;

        private decimal? importoazienda;
        private decimal? importodipendente;

        private bool? swesclusionemensaggiuntive;
        private decimal? massimalemensile;
        private decimal? percentualesolidarieta;
        /// <summary>
        /// A base is required whenever the matching percentage is nonzero; see the indexer.
        /// </summary>
        private byte? basecalcoloazienda;
        private byte? basecalcolodipendente;
        private bool? swriproporzionamentoparttime;

        private decimal? importoiscrizione;

        private decimal? importoiscrizionedipendente;

        #endregion campi

        #region construYor
        #endregion construYor

        #region publicproperties
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdFondiPensione
        {
            get { return idfondipensione; }
            set
            {
                idfondipensione = value;
                OnPropertyChanged("IdFondiPensione");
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

        public decimal? PercentualeTfr
        {
            get { return percentualetfr; }
            set
            {
                percentualetfr = value;
                OnPropertyChanged("PercentualeTfr");
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeAzienda
        {
            get { return percentualeazienda; }
            set
            {
                percentualeazienda = value;
                OnPropertyChanged("PercentualeAzienda");
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualeDipendente
        {
            get { return percentualedipendente; }
            set
            {
                percentualedipendente = value;
                OnPropertyChanged("PercentualeDipendente");
            }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoAzienda
        {
            get { return importoazienda; }
            set
            {
                importoazienda = value;
                OnPropertyChanged("ImportoAzienda");
            }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? ImportoDipendente
        {
            get { return importodipendente; }
            set
            {
                importodipendente = value;
                OnPropertyChanged("ImportoDipendente");
            }
        }

        public bool? swEsclusioneMensAggiuntive
        {
            get { return swesclusionemensaggiuntive; }
            set
            {
                swesclusionemensaggiuntive = value;
                OnPropertyChanged("swEsclusioneMensAggiuntive");
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? MassimaleMensile
        {
            get { return massimalemensile; }
            set
            {
                massimalemensile = value;
                OnPropertyChanged("MassimaleMensile");
            }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualeSolidarieta
        {
            get { return percentualesolidarieta; }
            set
            {
                percentualesolidarieta = value;
                OnPropertyChanged("PercentualeSolidarieta");
            }
        }

        public byte? BaseCalcoloAzienda
        {
            get { return basecalcoloazienda; }
            set
            {
                basecalcoloazienda = value;
                OnPropertyChanged("BaseCalcoloAzienda");
            }
        }

        public byte? BaseCalcoloDipendente
        {
            get { return basecalcolodipendente; }
            set
            {
                basecalcolodipendente = value;
                OnPropertyChanged("BaseCalcoloDipendente");
            }
        }

        public bool? swRiproporzionamentoPartTime
        {
            get { return swriproporzionamentoparttime; }
            set
            {
                swriproporzionamentoparttime = value;
                OnPropertyChanged("swRiproporzionamentoPartTime");
            }
        }


        public decimal? ImportoIscrizione
        {
            get { return importoiscrizione; }
            set
            {
                importoiscrizione = value;
                OnPropertyChanged("ImportoIscrizione");
            }
        }

        public decimal? ImportoIscrizioneDipendente
        {
            get { return importoiscrizionedipendente; }
            set
            {
                importoiscrizionedipendente = value;
                OnPropertyChanged("ImportoIscrizioneDipendente");
            }
        }

        #endregion publicproperties

        #region IDataErrorInfo members

        public string Error
        {
            get
            {
                // No object-level message; errors are reported only per column through the
                // indexer.
                return null;
            }
        }

        public string this[string columnName]
        {
            get
            {    
                // Upper limit for every percentage check below. Comparisons with a null nullable
                // decimal are false, so an empty percentage passes, and only the upper bound is
                // checked. Example: 100 passes, 100.01 fails.
                int cento = 100;
                // Reset before the checks, so IsValid reflects the current values whichever column
                // is asked about.
                IsValid = true;
                string msg = null;

                // Each check sets msg only when the asked column is the one that failed; since the
                // column names differ, at most one check can set msg per call.
                if (this.PercentualeTfr > cento)
                {
                    IsValid = false;
                    if (columnName == "PercentualeTfr")
                        msg = "Percentuale non valida";
                }

                if (this.PercentualeAzienda > cento)
                {
                    IsValid = false;
                    if(columnName == "PercentualeAzienda")
                        msg = "Percentuale non valida";
                }

                if (this.PercentualeDipendente > cento)
                {
                    IsValid = false;
                    if (columnName == "PercentualeDipendente")
                        msg = "Percentuale non valida";
                }

                if (this.PercentualeSolidarieta > cento)
                {
                    IsValid = false;
                    if (columnName == "PercentualeSolidarieta")
                        msg = "Percentuale non valida";
                }

                // GetValueOrDefault turns a null percentage into 0, so an empty rate needs no
                // base. Example: PercentualeAzienda 5 with BaseCalcoloAzienda null clears IsValid,
                // yet no column gets a message, so the form is invalid with no visible error.
                if (this.PercentualeAzienda.GetValueOrDefault() != 0 && !this.BaseCalcoloAzienda.HasValue)
                {
                    IsValid = false;
                }

                // Same rule for the employee side: a nonzero PercentualeDipendente requires
                // BaseCalcoloDipendente.
                if (this.PercentualeDipendente.GetValueOrDefault() != 0 && !this.BaseCalcoloDipendente.HasValue)
                {
                    IsValid = false;
                }

                // Null when the asked column passes, even if other rules have cleared IsValid.
                return msg;
            }
        }

        #endregion IDataErrorInfo members
    }
}
