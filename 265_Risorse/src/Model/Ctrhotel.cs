/*
 * Holds an id and description pair, marked serializable, whose setters call OnPropertyChanged with
 * the property's name on every assignment, whether or not the value changed.
 */
using System;
using Libreria;

namespace Risorse.Model
{
    [Serializable]

    public class Ctrhotel : ZENRELORModel
    {
        private int id;
        private string descrizione;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
    }
}
