/*
 * Holds one pay-element record as bindable properties over private fields, with no logic of its
 * own. Each setter writes its field first and then calls the inherited OnPropertyChanged, so a
 * listener that reads the property back during the notification already sees the new value.
 * Setters do not compare old and new values, so assigning the same value again still raises the
 * notification.
 */
using System;
using Libreria;

namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Pay element. Unlike the other models, none of bridator strings carries a length attribute, so
    /// validation puts no bound on Codice, Descrizione, Tipo or TipoCalcolo.
    /// </summary>
    public class Elementiretributivi : ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        private string tipo;
        private string tipocalcolo;
        /// <summary>
        /// The three sw flags are plain Boolean and read false on a new instance, so an unset flag
        /// cannot be told apart from an explicit false; the last two members are nullable and start
        /// as null.
        /// </summary>
        private Boolean swesclusioneriprpt;
        private Boolean swprovinciale;
        private Boolean swesclusioneretribuzione;
        private Int16? indicecalcolo;
        private Boolean? swassoggettamentosindacato;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        public string TipoCalcolo
        {
            get { return tipocalcolo; }
            set { tipocalcolo = value; OnPropertyChanged("TipoCalcolo"); }
        }

        public Boolean swEsclusioneRiprPT
        {
            get { return swesclusioneriprpt; }
            // The notification carries the property's own casing, swEsclusioneRiprPT, not the
            // all-lowercase field name, so a listener that matches on the field name would never
            // see it.
            set { swesclusioneriprpt = value; OnPropertyChanged("swEsclusioneRiprPT"); }
        }

        public Boolean swProvinciale
        {
            get { return swprovinciale; }
            set { swprovinciale = value; OnPropertyChanged("swProvinciale"); }
        }

        public Boolean swEsclusioneRetribuzione
        {
            get { return swesclusioneretribuzione; }
            set { swesclusioneretribuzione = value; OnPropertyChanged("swEsclusioneRetribuzione"); }
        }

        public Int16? IndiceCalcolo
        {
            get { return indicecalcolo; }
            set { indicecalcolo = value; OnPropertyChanged("IndiceCalcolo"); }
        }
        public Boolean? swAssoggettamentoSindacato
        {
            get { return swassoggettamentosindacato; }
            set { swassoggettamentosindacato = value; OnPropertyChanged("swAssoggettamentoSindacato"); }
        }
    }
}
