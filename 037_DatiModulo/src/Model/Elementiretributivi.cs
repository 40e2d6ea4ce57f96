using Libreria;

namespace DatiModulo.Model
{
    /// <summary>
    /// Unlike the entities in Modello.cs, every setter here raises change notification through
    /// ZENRELORModel so bound views refresh.
    /// </summary>
    public  class Elementiretributivi : ZENRELORModel
    {
        int id;
        string codice;
        string descrizione;


        public int Id 
        { 
            get
            { return id; }
            set
            { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Attributes from Libreria cap the code at 10 characters and ask for upper case; the
        /// setter itself applies neither, so a value assigned in code keeps bridator length and case.
        /// </summary>
        [LunghezzaMax(10)]
        [ToUpper(true)]
        public string Codice
        {
            get
            { return codice; }
            set
            { codice = value; OnPropertyChanged("Codice"); }
        }

        /// <summary>
        /// Length cap of 20 comes from the attribute alone; the setter stores any string unchanged.
        /// </summary>
        [LunghezzaMax(20)]
        public string Descrizione
        {
            get
            { return descrizione; }
            set
            { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

    }

}
