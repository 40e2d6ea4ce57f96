/*
 * Stores a code both as the CodiceIva string and as a Codiciiva object in Codiva, together with an
 * IdCassa, a taxable amount and an optional tax. Each setter raises a property-change
 * notification.
 */
using Libreria;
using System;

namespace GestionePuntiAddebito.Model
{
    /// <summary>
    /// Per-till VAT breakdown row: one taxable amount and bridator tax for a single VAT code.
    /// </summary>
    public class Cassaiva : ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private Int32 idcassa;

        public Int32 IdCassa
        {
            get { return idcassa; }
            set { idcassa = value; OnPropertyChanged("IdCassa"); }
        }

        private String codiceiva;
        [LunghezzaMax(10)]
        public String CodiceIva
        {
            get { return codiceiva; }
            set { codiceiva = value; OnPropertyChanged("CodiceIva"); }
        }

        /// <summary>
        /// Imponibile is non-nullable and starts at 0, while Imposta is nullable. So a missing tax
        /// stays distinguishable from a zero tax.
        /// </summary>
        private Decimal imponibile;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Decimal Imponibile
        {
            get { return imponibile; }
            set { imponibile = value; OnPropertyChanged("Imponibile"); }
        }


        private Decimal? imposta;
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public Decimal? Imposta
        {
            get { return imposta; }
            set { imposta = value; OnPropertyChanged("Imposta"); }
        }


        /// <summary>
        /// Setting Codiva does not update CodiceIva, nor does the reverse happen; the caller has to
        /// keep the two in step.
        /// </summary>
        private Codiciiva codiva;

        public Codiciiva Codiva
        {
            get { return codiva; }
            set { codiva = value; OnPropertyChanged("Codiva"); }
        }

    }
}
