/*
 * Data-bound record for a department (reparto): each property setter stores the value in its
 * private field and then calls OnPropertyChanged with the property's name, so bound views refresh.
 * The nullable fields can hold "not set", which is distinct from 0.
 */
using LibreriaMath = Libreria.FunzioniMatematiche; 
using LibreriaStringhe = Libreria.FunzioniStringhe;
using LibreriaDate = Libreria.FunzioniDate;
using Libreria;

namespace Conto.Model
{
    public class Reparti : ZENRELORModel
    {   
        int id;
        string descrizione;
        byte tipoproduzione;
        int? deposito;
        int? sottoconto;
        byte? colonnapaytv;
        byte? sezionale;

        /// <summary>
        /// The setter never compares the old and new values, so every assignment raises a
        /// notification, even one that repeats the current value. The string passed must match the
        /// property name exactly, or bindings will miss the change.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public byte TipoProduzione { get { return tipoproduzione; } set { tipoproduzione = value; OnPropertyChanged("TipoProduzione"); } }
        public int? Deposito { get { return deposito; } set { deposito = value; OnPropertyChanged("Deposito"); } }
        public int? Sottoconto { get { return sottoconto; } set { sottoconto = value; OnPropertyChanged("Sottoconto"); } }
        public byte? ColonnaPayTV { get { return colonnapaytv; } set { colonnapaytv = value; OnPropertyChanged("ColonnaPayTV"); } }
        public byte? Sezionale { get { return sezionale; } set { sezionale = value; OnPropertyChanged("Sezionale"); } }

    }
}
