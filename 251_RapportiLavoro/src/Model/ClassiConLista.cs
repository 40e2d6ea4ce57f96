/*
 * Holds two bindable record types, one for vehicles and one for known languages. Each keeps an id,
 * a code and a description, plus fields that carry an OrdineClasse value and one description
 * computed from a short code. Every setter writes its backing field and then calls the inherited
 * OnPropertyChanged with the property's own name, on every assignment, even when the value is
 * unchanged. The computed descriptions are worked out again on each read, so the only order needed
 * is that the code they read is set first.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class Veicoli : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return this.id; }
            set { this.id = value; this.OnPropertyChanged("Id"); }
        }

        private string codice;
        public string Codice
        {
            get { return this.codice; }
            set { this.codice = value; this.OnPropertyChanged("Codice"); }
        }

        string descrizione;
        public string Descrizione
        {
            get { return this.descrizione; }
            set { this.descrizione = value; this.OnPropertyChanged("Descrizione"); }
        }

        string tipo;
        /// <summary>
        /// OrdineClasse gives Tipo, Modello and Targa the values 0, 1 and 2; Id, Codice and
        /// Descrizione carry no such value.
        /// </summary>
        [OrdineClasse(Valore = 0)]
        public string Tipo
        {
            get { return this.tipo; }
            set { this.tipo = value; this.OnPropertyChanged("Tipo"); }
        }

        string modello;
        [OrdineClasse(Valore = 1)]
        public string Modello
        {
            get { return this.modello; }
            set { this.modello = value; this.OnPropertyChanged("Modello"); }
        }

        string targa;
        [OrdineClasse(Valore = 2)]
        public string Targa
        {
            get { return this.targa; }
            set { this.targa = value; this.OnPropertyChanged("Targa"); }
        }

        string descrizionetipo;
        public string DescrizioneTipo
        {
            // Computed from Tipo on each read, not from the backing field: "M" gives "MOTO", and
            // anything else, including null, "" or a lowercase "m", gives "AUTO".
            get { if (Tipo == "M") return "MOTO"; else return "AUTO"; }
            set { this.descrizionetipo = value; this.OnPropertyChanged("DescrizioneTipo"); }
        }


    }

    public class LingueConosciute : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return this.id; }
            set { this.id = value; this.OnPropertyChanged("Id"); }
        }

        private string codice;
        public string Codice
        {
            get { return this.codice; }
            set { this.codice = value; this.OnPropertyChanged("Codice"); }
        }

        string descrizione;
        public string Descrizione
        {
            get { return this.descrizione; }
            set { this.descrizione = value; this.OnPropertyChanged("Descrizione"); }
        }

        string lingua;
        /// <summary>
        /// Lingua and Livello carry OrdineClasse values 0 and 1, in the same way as the ordered
        /// fields of Veicoli.
        /// </summary>
        [OrdineClasse(Valore = 0)]
        public string Lingua
        {
            get { return this.lingua; }
            set { this.lingua = value; this.OnPropertyChanged("Lingua"); }
        }

        string livello;
        [OrdineClasse(Valore = 1)]
        public string Livello
        {
            get { return this.livello; }
            set { this.livello = value; this.OnPropertyChanged("Livello"); }
        }

        string descrizionelivello;
        public string DescrizioneLivello
        {
            // Maps Livello by exact, case-sensitive match: "S", "B" and "O" give SUFFICIENTE,
            // BUONO and OTTIMO. Any other value, null or "s" included, matches no case and returns
            // string.Empty.
            get
            {
                string result = string.Empty;
                switch (Livello)
                {
                    case "S":
                        result = "SUFFICIENTE";
                        break;
                    case "B":
                        result = "BUONO";
                        break;
                    case "O":
                        result = "OTTIMO";
                        break;
                }
                return result;
            }
            set { this.descrizionelivello = value; this.OnPropertyChanged("DescrizioneLivello"); }
        }


    }
}
