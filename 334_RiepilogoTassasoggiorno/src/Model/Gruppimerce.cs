/*
 * Holds one goods-group row as bindable properties. Each setter stores the value and then passes
 * the property's own name as a string literal to the inherited OnPropertyChanged, without
 * comparing with the old value, so assigning the same value again still notifies.
 * ObservableGruppiMerceList.ToString reads IsSelected to choose which Descrizione values it joins.
 */
using Libreria;

namespace RiepilogoTassasoggiorno.Model
{
    public class Gruppimerce : ZENRELORModel
    {
        private int id;
        private string descrizione;
        /// <summary>
        /// IdParent, SottocontoVendite and SottocontoAcquisti are nullable ints, so null stays
        /// distinct from 0, while Id defaults to 0 until set.
        /// </summary>
        private int? idparent;
        private int? sottocontovendite;
        private int? sottocontoacquisti;
        private string sigla;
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
        /// LunghezzaMax(50) is only an attribute here; the setter itself stores a string of any
        /// length, or null, as given.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                // The name is a literal the compiler does not check, so it must be kept equal to
                // the property name when renaming.
                OnPropertyChanged("Descrizione");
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

        public int? SottocontoVendite
        {
            get { return sottocontovendite; }
            set
            {
                sottocontovendite = value;
                OnPropertyChanged("SottocontoVendite");
            }
        }

        public int? SottocontoAcquisti
        {
            get { return sottocontoacquisti; }
            set
            {
                sottocontoacquisti = value;
                OnPropertyChanged("SottocontoAcquisti");
            }
        }

        /// <summary>
        /// Same pattern with a limit of 5 in the attribute; a six-character value is still stored
        /// by the setter.
        /// </summary>
        [LunghezzaMax(5)]
        public string Sigla
        {
            get { return sigla; }
            set
            {
                sigla = value;
                OnPropertyChanged("Sigla");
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
