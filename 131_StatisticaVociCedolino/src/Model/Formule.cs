using Libreria;
using System;

namespace StatisticaVociCedolino.Model
{
    /// <summary>
    /// A saved formula or layout record with bridator attached files and an optional usage licence.
    /// </summary>
    public class Formule: ZENRELORModel
    {
        private int id;
        private string tipo;
        private string nome;
        private DateTime data;
        private string fileallegato;
        private string filesecondario;
        private int? licenzauso;

        public int Id {
            get {
                return id;
            }
            set {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Tipo {
            get {
                return tipo;
            }
            set {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        public string Nome {
            get {
                return nome;
            }
            set {
                nome = value;
                OnPropertyChanged("Nome");
            }
        }

        public DateTime Data {
            get {
                return data;
            }
            set {
                data = value;
                OnPropertyChanged("Data");
            }
        }

        public string FileAllegato {
            get {
                return fileallegato;
            }
            set {
                fileallegato = value;
                OnPropertyChanged("FileAllegato");
            }
        }

        public string FileSecondario {
            get {
                return filesecondario;
            }
            set {
                filesecondario = value;
                OnPropertyChanged("FileSecondario");
            }
        }

        /// <summary>
        /// Null means the record carries no licence; Nota derives bridator label from this.
        /// </summary>
        public int? LicenzaUso {
            get {
                return licenzauso;
            }
            set {
                licenzauso = value;
                OnPropertyChanged("LicenzaUso");
            }
        }

        /// <summary>
        /// Read-only and raises no notification of bridator own, so a binding to Nota does not refresh
        /// when LicenzaUso changes.
        /// </summary>
        public string Nota {
            get {
                return LicenzaUso == null ? "STANDARD" : "PRIVATA";
            }
        }
    }
}
