/*
 * Holds an id and a description plus optional settings: a TipoCBI byte, three nullable flags, a
 * SottocontoContabile number and a PagamentoRegistratoreCassa number. Each setter raises a
 * property-change notification.
 */
using Libreria;
using System;

namespace GestionePuntiAddebito.Model
{
    public class Tipiincassi : ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private String descrizione;

        [LunghezzaMax(40)]
        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Byte? limits TipoCBI to 0 through 255, with null meaning no value.
        /// </summary>
        private Byte? tipocbi;
        public Byte? TipoCBI
        {
            get { return tipocbi; }
            set { tipocbi = value; OnPropertyChanged("TipoCBI"); }
        }

        /// <summary>
        /// swCoordinteCedolino and swContanti are Boolean?, so null is a third state beside true
        /// and false, and code reading them has to decide how null counts.
        /// </summary>
        private Boolean? swcoordintecedolino;

        public Boolean? swCoordinteCedolino
        {
            get { return swcoordintecedolino; }
            set { swcoordintecedolino = value; OnPropertyChanged("swCoordinteCedolino"); }
        }

        private Int32? sottocontocontabile;

        public Int32? SottocontoContabile
        {
            get { return sottocontocontabile; }
            set { sottocontocontabile = value; OnPropertyChanged("SottocontoContabile"); }
        }

        private Boolean? swcontanti;

        public Boolean? swContanti
        {
            get { return swcontanti; }
            set { swcontanti = value; OnPropertyChanged("swContanti"); }
        }

        /// <summary>
        /// Nullable, so an unset value stays null rather than 0.
        /// </summary>
        private Int32? pagamentoregistratorecassa;

        public Int32? PagamentoRegistratoreCassa
        {
            get { return pagamentoregistratorecassa; }
            set { pagamentoregistratorecassa = value; OnPropertyChanged("PagamentoRegistratoreCassa"); }
        }



    }
}
