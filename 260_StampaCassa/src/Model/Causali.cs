/*
 * Extends Tabelle with a Selezionata flag whose setter stores the value and then calls the
 * inherited OnPropertyChanged with "Selezionata".
 */
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore.Metadata.Internal;

namespace StampaCassa.Model
{
    public class Causali : Tabelle
    {
        private bool selezionata;

        public bool Selezionata { get => selezionata; 
            set
            {
                selezionata = value;
                OnPropertyChanged("Selezionata");
            } 
        }
    }
}
