/*
 * Plain record of an id, a description and a type string, each setter raising a change
 * notification through ZENRELORModel, with no validation attached.
 */
using System;

namespace TableauRisorse.Model
{
    [Serializable]
    public class Canali : Libreria.ZENRELORModel
    {
        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        string tipo;
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

    }
}
