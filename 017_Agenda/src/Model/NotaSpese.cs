/*
 * Models one expense note tied to an appointment and a client: date, route, description,
 * kilometres driven with an own vehicle, and amounts for tolls, meals and other costs. Each setter
 * stores the value and raises a change notification named after its property, so bound grids
 * refresh whenever any field is edited. Amounts and kilometres are nullable, so an unfilled entry
 * stays null rather than zero.
 */
using Libreria;
using System;

namespace Agenda.Model
{
    public class NotaSpese : ZENRELORModel
    {
        private int id;
        public int Id { get => id;
            set { id = value; OnPropertyChanged("Id"); }
        }
        private Agenda appuntamento;
        public Agenda Appuntamento { get => appuntamento;
            set { appuntamento = value; OnPropertyChanged("Appuntamento"); }
        }

        private Clienti cliente;
        public Clienti Cliente { 
            get => cliente;
            set { cliente = value; OnPropertyChanged("Cliente"); }
        }

        private DateTime data;
        public DateTime Data { get => data;
            set { data = value; OnPropertyChanged("Data"); }
        }

        private string tratta;
        public string Tratta { get => tratta;
            set { tratta = value; OnPropertyChanged("Tratta"); }
        }

        private string descrizione;
        public string Descrizione { get => descrizione;
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Int16 caps the distance at 32767 km.
        /// </summary>
        private Int16? kmmezzoproprio;
        public Int16? KmMezzoProprio { get => kmmezzoproprio;
            set { kmmezzoproprio = value; OnPropertyChanged("KmMezzoProprio"); }
        }

        private decimal? pedaggi;
        public decimal? Pedaggi { get => pedaggi;
            set { pedaggi = value; OnPropertyChanged("Pedaggi"); }
        }

        private decimal? vitto;
        public decimal? Vitto { get => vitto;
            set { vitto = value; OnPropertyChanged("Vitto"); }
        }

        private decimal? varie;
        public decimal? Varie { get => varie;
            set { varie = value; OnPropertyChanged("Varie"); }
        }
    }
}
