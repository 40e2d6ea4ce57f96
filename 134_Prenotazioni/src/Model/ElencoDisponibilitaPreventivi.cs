/*
 * Groups available room counts per room type under one accommodation property id, using two plain
 * classes.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace Prenotazioni.Model
{
    /// <summary>
    /// Both values are auto-properties, so setting them does not call OnPropertyChanged.
    /// </summary>
    public class DisponibilitaPreventivi : ZENRELORModel
    {
        public int IdTipologia { get; set; }
        public int CamereDisponibili { get; set; }
    }
    public class ElencoDisponibilitaPreventivi : ZENRELORModel
    {
        public int IdStrutturaRicettiva { get; set; }
        public ObservableCollection<DisponibilitaPreventivi> ListaDisponibilita { get; set; }

        /// <summary>
        /// Starts with an empty list, so callers can add rows without a null check.
        /// </summary>
        public ElencoDisponibilitaPreventivi()
        {
            ListaDisponibilita = new ObservableCollection<DisponibilitaPreventivi>();
        }
    }
}
