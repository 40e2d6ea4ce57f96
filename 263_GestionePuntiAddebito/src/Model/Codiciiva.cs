/*
 * Describes one code entry with a code string, a description, an optional rate, an optional
 * ArticoloEsenzione text and an optional RepartoRegistratoreCassa number. Each setter raises a
 * property-change notification.
 */
using Libreria;
using System;

namespace GestionePuntiAddebito.Model
{
    public class Codiciiva : ZENRELORModel
    {
        private String codice;
        [LunghezzaMax(10)]
        public String Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        private String descrizione;
        [LunghezzaMax(50)]
        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }


        /// <summary>
        /// Aliquota carries CifreIntere(2) and CifreDecimali(2) and is nullable, so a null rate
        /// stays distinct from a rate of 0.
        /// </summary>
        private Decimal? aliquota;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Decimal? Aliquota
        {
            get { return aliquota; }
            set { aliquota = value; OnPropertyChanged("Aliquota"); }
        }


        private String articoloesenzione;
        [LunghezzaMax(25)]
        public String ArticoloEsenzione
        {
            get { return articoloesenzione; }
            set { articoloesenzione = value; OnPropertyChanged("ArticoloEsenzione"); }
        }

        /// <summary>
        /// Nullable, so an entry without an assigned number keeps null rather than 0.
        /// </summary>
        private Int32? repartoregistratorecassa;

        public Int32? RepartoRegistratoreCassa
        {
            get { return repartoregistratorecassa; }
            set { repartoregistratorecassa = value; OnPropertyChanged("RepartoRegistratoreCassa"); }
        }

    }
}
