/*
 * Models a technician with an id, type, description, e-mail, selection flag and WPF visibility.
 * Each setter except TipoTecnicoComunicazione raises a change notification. Because of this,
 * toggling IsSelected updates bound checkboxes, and ObservableTecnicoList's text reads the current
 * selection.
 */
using Libreria;
using System;
using System.Windows;

namespace Agenda.Model
{
    public class Tecnico : ZENRELORModel, ICloneable
    {
        private int id;
        public int Id { get => id;
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int tipo;
        public int Tipo { get => tipo;
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        private string descrizione;
        public string Descrizione { get => descrizione;
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private string email;
        public string Email { get => email;
            set { email = value; OnPropertyChanged("Email"); }
        }

        private bool isselected;
        public bool IsSelected { get => isselected;
            set { isselected = value; OnPropertyChanged("IsSelected"); }
        }

        private string tipotecnicocomunicazione;
        public string TipoTecnicoComunicazione { get => tipotecnicocomunicazione;
            // Unlike the other setters, this one raises no change notification, so bindings do not
            // see later changes.
            set { tipotecnicocomunicazione = value; }
        }

        private Visibility visibility;
        public Visibility Visibility { get => visibility;
            set { visibility = value;OnPropertyChanged("Visibility"); }
        }
        public Tecnico() : base()
        {
        }
    }
}
