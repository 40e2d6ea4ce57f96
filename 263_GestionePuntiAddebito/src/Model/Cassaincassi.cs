/*
 * Describes one payment of a till document as observable data, with setters that store the field
 * and raise OnPropertyChanged with the property name.
 */
using Libreria;
using System;

namespace GestionePuntiAddebito.Model
{
    /// <summary>
    /// One payment of a till document. While totals recalculation is on, the parent keeps at most
    /// one and overwrites bridator Valore with the net amount due.
    /// </summary>
    public class Cassaincassi : ZENRELORModel
    {
        #region Variabili
        private Int32 id;
        private Int32 idcassa;
        private Int32 idtipoincasso;
        /// <summary>
        /// Valore is a non-nullable Decimal, so a new payment starts at 0, and a plain decimal such
        /// as NettoAPagare.Value can be assigned to it directly.
        /// </summary>
        private Decimal valore;
        private String descrizione;
        private Tipiincassi tipoincasso;
        #endregion Variabili

        #region Property

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public Int32 IdCassa
        {
            get { return idcassa; }
            set { idcassa = value; OnPropertyChanged("IdCassa"); }
        }

        public Int32 IdTipoIncasso
        {
            get { return idtipoincasso; }
            set { idtipoincasso = value; OnPropertyChanged("IdTipoIncasso"); }
        }

        [Libreria.CifreIntere(6)]
        [Libreria.CifreDecimali(2)]
        public Decimal Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
        }

        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// TipoIncasso and IdTipoIncasso are stored separately, and setting either one leaves the
        /// other unchanged.
        /// </summary>
        public Model.Tipiincassi TipoIncasso
        {
            get { return tipoincasso; }
            set { tipoincasso = value; OnPropertyChanged("TipoIncasso"); }
        }

        #endregion Property
        public Cassaincassi() { }
    }

}
