/*
 * Holds one CodiceIva row of cost and revenue totals, split inside and outside CEE, with
 * mixed-cost variants. It also carries a cost ratio, corrispettivi amounts, deductible costs,
 * previous and current credit, and a BaseImponibile. Every amount is a non-nullable decimal, so an
 * unset field reads 0 rather than null, unlike AcquistiVendite. Each setter stores the value and
 * then passes the property name to the inherited OnPropertyChanged, once per assignment and with
 * no equality check.
 */
using Libreria;

namespace LiquidazioneIva.Model
{
    public class Dati74ter : ZENRELORModel
    {
        private string codiceiva;
        public string CodiceIva
        {
            get { return codiceiva; }
            set 
            { 
                codiceiva = value; 
                OnPropertyChanged("CodiceIva");
            }
        }

        /// <summary>
        /// Because the field is non-nullable, a value that was never assigned reads as 0m, and a
        /// caller cannot tell a zero total from a missing one.
        /// </summary>
        private decimal costidentrocee;
        public decimal CostiDentroCEE
        {
            get { return costidentrocee; }
            set
            {
                costidentrocee = value;
                OnPropertyChanged("CostiDentroCEE");
            }
        }

        /// <summary>
        /// CostiMisti further down is a separate field, and nothing here derives it from the
        /// DentroCEE and FuoriCEE mixed costs.
        /// </summary>
        private decimal costimistidentrocee;
        public decimal CostiMistiDentroCEE
        {
            get { return costimistidentrocee; }
            set
            {
                costimistidentrocee = value;
                OnPropertyChanged("CostiMistiDentroCEE");
            }
        }

        private decimal costifuoricee;
        public decimal CostiFuoriCEE
        {
            get { return costifuoricee; }
            set
            {
                costifuoricee = value;
                OnPropertyChanged("CostiFuoriCEE");
            }
        }

        private decimal costimistifuoricee;
        public decimal CostiMistiFuoriCEE
        {
            get { return costimistifuoricee; }
            set
            {
                costimistifuoricee = value;
                OnPropertyChanged("CostiMistiFuoriCEE");
            }
        }

        private decimal costimisti;
        public decimal CostiMisti
        {
            get { return costimisti; }
            set
            {
                costimisti = value;
                OnPropertyChanged("CostiMisti");
            }
        }

        private decimal ricavidentrocee;
        public decimal RicaviDentroCEE
        {
            get { return ricavidentrocee; }
            set
            {
                ricavidentrocee = value;
                OnPropertyChanged("RicaviDentroCEE");
            }
        }

        private decimal ricavimistidentrocee;
        public decimal RicaviMistiDentroCEE
        {
            get { return ricavimistidentrocee; }
            set
            {
                ricavimistidentrocee = value;
                OnPropertyChanged("RicaviMistiDentroCEE");
            }
        }

        /// <summary>
        /// RicaviFuoriCEE has no mixed counterpart, unlike the costs and RicaviDentroCEE.
        /// </summary>
        private decimal ricavifuoricee;
        public decimal RicaviFuoriCEE
        {
            get { return ricavifuoricee; }
            set
            {
                ricavifuoricee = value;
                OnPropertyChanged("RicaviFuoriCEE");
            }
        }

        /// <summary>
        /// RapportoCostiL is stored as given, with no computation or range check here, so any ratio
        /// a caller derives must be set explicitly.
        /// </summary>
        private decimal rapportocostil;
        public decimal RapportoCostiL
        {
            get { return rapportocostil; }
            set
            {
                rapportocostil = value;
                OnPropertyChanged("RapportoCostiL");
            }
        }

        /// <summary>
        /// CorrispettiviImponibileM and CorrispettiviImponibile are separate values, and neither is
        /// computed from the other here.
        /// </summary>
        private decimal corrispettiviimponibilem;
        public decimal CorrispettiviImponibileM
        {
            get { return corrispettiviimponibilem; }
            set
            {
                corrispettiviimponibilem = value;
                OnPropertyChanged("CorrispettiviImponibileM");
            }
        }

        /// <summary>
        /// CostiDeducibiliP is stored as given and is independent of the cost fields above.
        /// </summary>
        private decimal costideducibilip;
        public decimal CostiDeducibiliP
        {
            get { return costideducibilip; }
            set
            {
                costideducibilip = value;
                OnPropertyChanged("CostiDeducibiliP");
            }
        }

        private decimal corrispettiviimponibile;
        public decimal CorrispettiviImponibile
        {
            get { return corrispettiviimponibile; }
            set
            {
                corrispettiviimponibile = value;
                OnPropertyChanged("CorrispettiviImponibile");
            }
        }

        /// <summary>
        /// CreditoCostoPrecedente and CreditoCosto are independent fields, and assigning one does
        /// not update the other or BaseImponibile.
        /// </summary>
        private decimal creditocostoprecedente;
        public decimal CreditoCostoPrecedente
        {
            get { return creditocostoprecedente; }
            set
            {
                creditocostoprecedente = value;
                OnPropertyChanged("CreditoCostoPrecedente");
            }
        }

        private decimal creditocosto;
        public decimal CreditoCosto
        {
            get { return creditocosto; }
            set
            {
                creditocosto = value;
                OnPropertyChanged("CreditoCosto");
            }
        }

        /// <summary>
        /// BaseImponibile is held, not derived, so setting the cost, revenue or credit fields
        /// leaves it unchanged.
        /// </summary>
        private decimal baseimponibile;
        public decimal BaseImponibile
        {
            get { return baseimponibile; }
            set
            {
                baseimponibile = value;
                OnPropertyChanged("BaseImponibile");
            }
        }
    }
}
