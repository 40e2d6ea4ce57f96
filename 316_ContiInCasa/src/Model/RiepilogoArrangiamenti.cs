/*
 * Holds one summary row: an Arrangiamento code with its Descrizione, a Quantita count and a
 * decimal Valore. Each setter stores the value and then calls the inherited OnPropertyChanged with
 * the property's name, even when the value is unchanged.
 */
using Libreria;

namespace ContiInCasa.Model
{
    public class RiepilogoArrangiamenti: ZENRELORModel
    {
        private string arrangiamento;
        private string descrizione;
        private int quantita;
        private decimal valore;

        public string Arrangiamento { get { return arrangiamento; }set { arrangiamento = value; OnPropertyChanged(nameof(Arrangiamento)); } }
        public string Descrizione { get { return descrizione; }set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        public int Quantita { get { return quantita; }set { quantita = value; OnPropertyChanged(nameof(Quantita)); } }
        public decimal Valore { get { return valore; }set { valore = value; OnPropertyChanged(nameof(Valore)); } }
    }
}
