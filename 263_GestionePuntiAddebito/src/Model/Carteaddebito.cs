/*
 * Describes one card with a code, a one-character type and state, an optional component id,
 * validity dates and times, a discount, a holder name, a grouping code and two credit balances.
 * Each setter raises a property-change notification. Only CreditoResiduoParziale does more: it
 * recomputes the swCreditoNegativo flag, which a binding can read instead of comparing the amount
 * itself.
 */
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria;
using System;

namespace GestionePuntiAddebito.Model
{
    public class Carteaddebito : ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private String codice;
        [LunghezzaMax(20)]
        public String Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        private String tipo;
        [LunghezzaMax(1)]
        public String Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        private String stato;
        [LunghezzaMax(1)]
        public String Stato
        {
            get { return stato; }
            set { stato = value; OnPropertyChanged("Stato"); }
        }

        private Int32? idcomponente;

        public Int32? IdComponente
        {
            get { return idcomponente; }
            set { idcomponente = value; OnPropertyChanged("IdComponente"); }
        }

        /// <summary>
        /// The validity window is kept as separate nullable DateTime and TimeSpan pairs. Nothing
        /// here checks that DataInizio precedes DataFine or that OraInizio precedes OraFine.
        /// </summary>
        private DateTime? datainizio;

        public DateTime? DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }

        private DateTime? datafine;

        public DateTime? DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }

        private TimeSpan? orainizio;

        public TimeSpan? OraInizio
        {
            get { return orainizio; }
            set { orainizio = value; OnPropertyChanged("OraInizio"); }
        }

        private TimeSpan? orafine;

        public TimeSpan? OraFine
        {
            get { return orafine; }
            set { orafine = value; OnPropertyChanged("OraFine"); }
        }

        private Decimal? sconto;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Decimal? Sconto
        {
            get { return sconto; }
            set { sconto = value; OnPropertyChanged("Sconto"); }
        }

        /// <summary>
        /// CreditoResiduo and CreditoResiduoParziale are independent fields; setting one never
        /// updates the other.
        /// </summary>
        private Decimal creditoresiduo;

        public Decimal CreditoResiduo
        {
            get { return creditoresiduo; }
            set { creditoresiduo = value; OnPropertyChanged("CreditoResiduo"); }
        }

        private Decimal creditoresiduoparziale;

        public Decimal CreditoResiduoParziale
        {
            get { return creditoresiduoparziale; }
            set
            {
                creditoresiduoparziale = value;
                OnPropertyChanged("CreditoResiduoParziale");
                // The flag is first cleared and then set only for values below zero. So a negative
                // value fires two swCreditoNegativo notifications, false then true: for -5
                // listeners see both. For 0 or 12.50 they see just false.
                swCreditoNegativo = false;
                if (creditoresiduoparziale < 0) swCreditoNegativo = true;
            }
        }

        /// <summary>
        /// The flag is publicly settable, so it can be changed directly. It then no longer matches
        /// CreditoResiduoParziale until that property is set again.
        /// </summary>
        private bool swcreditonegativo;

        public bool swCreditoNegativo
        {
            get { return swcreditonegativo; }
            set { swcreditonegativo = value; OnPropertyChanged("swCreditoNegativo"); }
        }

        private String titolare;

        public String Titolare
        {
            get { return titolare; }
            set { titolare = value; OnPropertyChanged("Titolare"); }
        }

        private Int32 codiceraggruppamento;

        public Int32 CodiceRaggruppamento
        {
            get { return codiceraggruppamento; }
            set { codiceraggruppamento = value; OnPropertyChanged("CodiceRaggruppamento"); }
        }

    }
}
