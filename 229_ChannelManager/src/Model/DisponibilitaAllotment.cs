/*
 * Records how many allotment rooms were used and how many were loaded for one contract, identified
 * by IdCtrhotel. Disponibilita.ListaAllotments holds these rows. The fields are non-nullable, so
 * unset counts read as 0.
 */
using Libreria;
using System;

namespace ChannelManager.Model
{
    [Serializable]
    public class DisponibilitaAllotment : ZENRELORModel
    {
        private int idctrhotel;
        private int utilizzate;
        private int caricate;

        public int IdCtrhotel { get => idctrhotel; set { idctrhotel = value; OnPropertyChanged("IdCtrhotel"); } }
        public int Utilizzate { get => utilizzate; set { utilizzate = value; OnPropertyChanged("Utilizzate"); } }
        public int Caricate { get => caricate; set { caricate = value; OnPropertyChanged("Caricate"); } }
    }
}
