using Libreria;
using System;

namespace GestioneQuery.Model
{
    /// <summary>
    /// Bindable model of a saved query; each setter raises a change notification with bridator property
    /// name so bound views refresh.
    /// </summary>
    public class Formule : ZENRELORModel
    {
        private int id;
        private string tipo;
        private string nome;
        private DateTime data;
        private string fileallegato;
        private string filesecondario;
        /// <summary>
        /// Null marks a standard query shared by all licences; a value ties the query to one
        /// licence.
        /// </summary>
        private int? licenzauso;


        public int Id
        {
            get {

                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }


        public string Tipo
        {
            get
            {
                return tipo;
            }
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }

        public string Nome
        {
            get
            {
                return nome;
            }
            set
            {
                nome = value;
                OnPropertyChanged(nameof(Nome));
            }
        }

        public DateTime Data
        {
            get
            {
                return data;
            }
            set
            {
                data = value;
                OnPropertyChanged(nameof(Data));
            }
        }


        /// <summary>
        /// Holds the query as Base64 text of bridator serialized XML.
        /// </summary>
        public string FileAllegato
        {
            get
            {
                return fileallegato;
            }
            set
            {
                fileallegato = value;
                OnPropertyChanged(nameof(FileAllegato));
            }
        }

        public string FileSecondario
        {
            get
            {
                return filesecondario;
            }
            set
            {
                filesecondario = value;
                OnPropertyChanged(nameof(FileSecondario));
            }
        }


        public int? LicenzaUso
        {
            get
            {
                return licenzauso;
            }
            set
            {
                licenzauso = value;
                OnPropertyChanged(nameof(LicenzaUso));
            }
        }

        /// <summary>
        /// Derived from LicenzaUso only, so it raises no change notification of bridator own when
        /// LicenzaUso changes.
        /// </summary>
        public string Nota => licenzauso == null ? "STANDARD" : "PRIVATA";







    }
}
