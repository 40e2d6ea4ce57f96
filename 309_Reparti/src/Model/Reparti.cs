/*
 * Holds one department record as bindable properties, plus a copy of it that can be selected for
 * merging. Each setter stores the value and then raises a change notice with the property's name
 * through OnPropertyChanged, so bound views refresh. IdParent links a department to another
 * department's Id, and RepartiVVM builds its tree from these links. A null IdParent marks a root.
 * RepartiAccorpabili adds a Selezionato flag that the merge window binds to.
 */
using Libreria;
using System.Runtime.CompilerServices;
using System.Windows.Media.Media3D;

namespace Reparti.Model
{
    public class Reparti : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        private byte tipoproduzione;
        public byte TipoProduzione
        {
            get { return tipoproduzione; }
            set { tipoproduzione = value; OnPropertyChanged("TipoProduzione"); }
        }
        private int? deposito;
        public int? Deposito
        {
            get { return deposito; }
            set { deposito = value; OnPropertyChanged("Deposito"); }
        }
        private int? sottoconto;
        public int? Sottoconto
        {
            get { return sottoconto; }
            set { sottoconto = value; OnPropertyChanged("Sottoconto"); }
        }

        private byte? colonnapaytv;
        public byte? ColonnaPayTV
        {
            get { return colonnapaytv; }
            set { colonnapaytv = value; OnPropertyChanged("ColonnaPayTV"); }
        }
        private byte? sezionale;
        public byte? Sezionale
        {
            get { return sezionale; }
            set { sezionale = value; OnPropertyChanged("Sezionale"); }
        }
        private int? idparent;
        public int? IdParent
        {
            get { return idparent; }
            set { idparent = value; OnPropertyChanged("IdParent"); }
        }

        private bool? swricavomediosoggiorno;
        public bool? swRicavoMedioSoggiorno
        {
            get { return swricavomediosoggiorno; }
            set { swricavomediosoggiorno = value; OnPropertyChanged("swRicavoMedioSoggiorno"); }
        }


        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Each lookup by column name sets IsValid to true and returns null, so no property ever
        /// reports an error. RepartiVVM enables saving from IsValid.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string stringaritorno = null;
                if (stringaritorno != null)
                    IsValid = false;

                return stringaritorno;
            }
        }

    }

    public class RepartiAccorpabili : Reparti
    {
        private bool selezionato;
        public bool Selezionato
        {
            get { return selezionato; }
            set { selezionato = value; OnPropertyChanged("Selezionato"); }
        }

        /// <summary>
        /// Fills the new object from elemento through GestioneDB.CopiaProprieta, then marks it
        /// unselected so the merge list opens with nothing ticked.
        /// </summary>
        public RepartiAccorpabili(Reparti elemento)
        {
            GestioneDB.CopiaProprieta(elemento, this);
            Selezionato = false;
        }
    }

}
