/*
 * Holds an id and a description, and each setter stores the value and calls OnPropertyChanged,
 * inherited from ZENRELORModel, on every assignment.
 */
using Libreria;
using Main.Model;

namespace Edilizia.Model
{
    public class Commessa : ZENRELORModel
    {
        public Commessa() { }

	    private int id;
        public int Id {
		    get { return id; }
		    set {
			    id = value;
			    OnPropertyChanged("Id");
		    }
	    }

	    private string descrizione;
        public string Descrizione {
		    get { return descrizione; }
		    set {
			    descrizione = value;
			    OnPropertyChanged("Descrizione");
		    }
	    }

    }
}
