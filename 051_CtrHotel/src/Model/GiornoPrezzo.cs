/*
 * Pairs one date with its Ctrhotelprezzidata price rows; both setters raise the inherited
 * OnPropertyChanged, and Prezzi stays null until it is assigned.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace CtrHotel.Model
{
    public class GiornoPrezzo : ZENRELORModel
    {
        DateTime date;

        public DateTime Data
        {
            get { return date; }
            set
            {
                date = value;
                OnPropertyChanged(nameof(Data));
            }

        }

        ObservableCollection<Ctrhotelprezzidata> prezzi;

        /// <summary>
        /// This notification fires only when the collection is replaced; adding or removing rows
        /// raises the collection's own events instead.
        /// </summary>
        public ObservableCollection<Ctrhotelprezzidata> Prezzi
        {
            get { return prezzi; }
            set
            {
                prezzi = value;
                OnPropertyChanged(nameof(Prezzi));
            }

        }


    }
}
