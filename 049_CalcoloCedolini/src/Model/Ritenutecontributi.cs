/*
 * Carries one dated set of amounts and rates as bindable properties; nothing here computes with
 * them. Every setter stores its field and then raises a notification named after the property. The
 * only tie to an owning body is the IdEnte number, so a row placed in a Ritenuteenti.Contributi
 * collection is never checked against that body's Id.
 */
using Libreria;
using System;

namespace CalcoloCedolini.Model
{
    public class Ritenutecontributi : ZENRELORModel
    {
        private Int32 id;
        private Int32 idente;
        /// <summary>
        /// Decorrenza is a non-nullable DateTime, so a row that never had it set reads
        /// DateTime.MinValue rather than null.
        /// </summary>
        private DateTime decorrenza;
        /// <summary>
        /// Every amount is Decimal?, so an unset value stays null instead of 0; with C# lifted
        /// arithmetic an expression that uses a null amount gives null, so Minimale + 10 is null
        /// while Minimale is unset.
        /// </summary>
        private Decimal? minimale;
        private Decimal? massimale1;
        private Decimal? massimale2;
        private Decimal? ctrazienda1;
        private Decimal? ctrazienda2;
        private Decimal? ctrdipendente1;
        private Decimal? ctrdipendente2;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public Int32 IdEnte
        {
            get { return idente; }
            set { idente = value; OnPropertyChanged("IdEnte"); }
        }

        public DateTime Decorrenza
        {
            get { return decorrenza; }
            set { decorrenza = value; OnPropertyChanged("Decorrenza"); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Decimal? Minimale
        {
            get { return minimale; }
            set { minimale = value; OnPropertyChanged("Minimale"); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Decimal? Massimale1
        {
            get { return massimale1; }
            set { massimale1 = value; OnPropertyChanged("Massimale1"); }
        }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Decimal? Massimale2
        {
            get { return massimale2; }
            set { massimale2 = value; OnPropertyChanged("Massimale2"); }
        }

        /// <summary>
        /// The contribution values carry CifreIntere(2), against CifreIntere(4) on the minimum and
        /// maximum amounts, so their integer part is declared narrower; all seven amounts keep
        /// CifreDecimali(2).
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Decimal? CtrAzienda1
        {
            get { return ctrazienda1; }
            set { ctrazienda1 = value; OnPropertyChanged("CtrAzienda1"); }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Decimal? CtrAzienda2
        {
            get { return ctrazienda2; }
            set { ctrazienda2 = value; OnPropertyChanged("CtrAzienda2"); }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Decimal? CtrDipendente1
        {
            get { return ctrdipendente1; }
            set { ctrdipendente1 = value; OnPropertyChanged("CtrDipendente1"); }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Decimal? CtrDipendente2
        {
            get { return ctrdipendente2; }
            set { ctrdipendente2 = value; OnPropertyChanged("CtrDipendente2"); }
        }


    }
}
