/*
 * Reparti is a department record with notifying setters, including an IsSelected flag.
 * ObservableRepartiList is a collection of them whose ToString joins the descriptions of the
 * selected entries with commas. IdParent is a nullable int, so a department may carry no parent
 * value.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;

namespace RiassuntoGiornaliero.Model
{
    public class Reparti : ZENRELORModel
    {
        private int id;
        private string descrizione;
        private byte tipoproduzione;
        private Nullable<int> deposito;
        private Nullable<int> sottoconto;
        private Nullable<byte> colonnapaytv;
        private Nullable<byte> sezionale;
        private Nullable<int> idparent;
        private Nullable<bool> swricavomediosoggiorno;
        private bool isselected;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public string Descrizione { get { return descrizione; } set { descrizione= value; OnPropertyChanged("Descrizione"); } }
        public byte TipoProduzione { get { return tipoproduzione; } set { tipoproduzione = value; OnPropertyChanged("TipoProduzione"); } }
        public Nullable<int> Deposito { get { return deposito; } set { deposito= value; OnPropertyChanged("Deposito"); } }
        public Nullable<int> Sottoconto { get { return sottoconto; } set { sottoconto= value; OnPropertyChanged("Sottoconto"); } }
        public Nullable<byte> ColonnaPayTV { get { return colonnapaytv; } set { colonnapaytv= value; OnPropertyChanged("ColonnaPayTV"); } }
        public Nullable<byte> Sezionale { get { return sezionale; } set { sezionale= value; OnPropertyChanged("Sezionale"); } }
        public Nullable<int> IdParent { get { return idparent; } set { idparent = value; OnPropertyChanged("IdParent"); } }
        public Nullable<bool> swRicavoMedioSoggiorno { get { return swricavomediosoggiorno; } set { swricavomediosoggiorno = value; OnPropertyChanged("swRicavoMedioSoggiorno"); } }
        /// <summary>
        /// This is the flag that ObservableRepartiList.ToString filters on.
        /// </summary>
        public bool IsSelected { get { return isselected; } set { isselected = value; OnPropertyChanged("IsSelected"); } }

    }

    public class ObservableRepartiList : ObservableCollection<Reparti>
    {
        /// <summary>
        /// Walks Items in collection order, appending each selected Descrizione plus a comma, then
        /// trims trailing commas. Selecting A and C but not B gives "A,C", and selecting nothing
        /// gives an empty string.
        /// </summary>
        public override string ToString()
        {
            StringBuilder sl = new StringBuilder();
            foreach(var r in Items)
            {
                if (r.IsSelected)
                {
                    sl.Append(r.Descrizione);
                    sl.Append(',');
                }
            }
            // TrimEnd removes every trailing comma, so a last description that itself ends in
            // commas loses them. A null Descrizione still leaves its separator, as in "A,,C".
            return sl.ToString().TrimEnd(',');
        }
    }
}
