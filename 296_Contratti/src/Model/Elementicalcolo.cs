/*
 * Bindable row that ties an IdElemento to an IdContratto with a Progressivo order number, a Valore
 * and single-character TipoValore and Operazione codes; each setter raises OnPropertyChanged.
 */
using Libreria;

namespace Contratti.Model
{
    public class Elementicalcolo : Libreria.ZENRELORModel
    {
        private int id;
        private int idcontratto;
        private int idelemento;
        private short progressivo;
        private string tipovalore;
        private decimal valore;
        private string operazione;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdContratto { get { return idcontratto; } set { idcontratto = value; OnPropertyChanged("IdContratto"); } }
        public int IdElemento { get { return idelemento; } set { idelemento = value; OnPropertyChanged("IdElemento"); } }
        public short Progressivo { get { return progressivo; } set { progressivo = value; OnPropertyChanged("Progressivo"); } }
        [LunghezzaMax(1)]
        public string TipoValore { get { return tipovalore; } set { tipovalore = value; OnPropertyChanged("TipoValore"); } }
        /// <summary>
        /// CifreIntere(7) and CifreDecimali(2) are attributes only; the setter stores the decimal
        /// as given, with no rounding or range check, so 12345678.999 is kept unchanged here.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal Valore { get { return valore; } set { valore = value; OnPropertyChanged("Valore"); } }
        [LunghezzaMax(1)]
        public string Operazione { get { return operazione; } set { operazione = value; OnPropertyChanged("Operazione"); } }

    }
}
