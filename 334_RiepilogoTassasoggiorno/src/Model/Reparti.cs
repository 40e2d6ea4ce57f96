/*
 * Holds one department row for binding. Every property is backed by a private field, and its
 * setter stores the value and then passes the property name as a literal to the inherited
 * OnPropertyChanged, whether or not the value changed. Deposito, Sottoconto, ColonnaPayTV,
 * Sezionale and IdParent can carry null, while Id and TipoProduzione always hold a value, 0 by
 * default.
 */
using Libreria;

namespace RiepilogoTassasoggiorno.Model
{
    /// <summary>
    /// Department record. IsSelected is UI state used by ObservableRepartiList.ToString to build
    /// bridator selection text.
    /// </summary>
    public class Reparti : ZENRELORModel
    {
        private int id;
        private string descrizione;
        /// <summary>
        /// TipoProduzione is a byte, so only 0 to 255 can be held; the setter applies no narrower
        /// range.
        /// </summary>
        private byte tipoproduzione;
        private int? deposito;
        private int? sottoconto;
        /// <summary>
        /// ColonnaPayTV and Sezionale are nullable bytes, which keeps null apart from 0.
        /// </summary>
        private byte? colonnapaytv;
        private byte? sezionale;
        private int? idparent;
        private bool isselected;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Unlike Gruppimerce.Descrizione, no LunghezzaMax attribute is set here, so the type
        /// declares no length limit for the text.
        /// </summary>
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public byte TipoProduzione
        {
            get { return tipoproduzione; }
            set
            {
                tipoproduzione = value;
                OnPropertyChanged("TipoProduzione");
            }
        }

        public int? Deposito
        {
            get { return deposito; }
            set
            {
                deposito = value;
                OnPropertyChanged("Deposito");
            }
        }

        public int? Sottoconto
        {
            get { return sottoconto; }
            set
            {
                sottoconto = value;
                OnPropertyChanged("Sottoconto");
            }
        }

        public byte? ColonnaPayTV
        {
            get { return colonnapaytv; }
            set
            {
                colonnapaytv = value;
                OnPropertyChanged("ColonnaPayTV");
            }
        }

        public byte? Sezionale
        {
            get { return sezionale; }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        public int? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged("IdParent");
            }
        }

        public bool IsSelected
        {
            get { return isselected; }
            set
            {
                isselected = value;
                OnPropertyChanged("IsSelected");
            }
        }
    }
}
