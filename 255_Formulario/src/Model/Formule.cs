#nullable disable

using System;

namespace Formulario.Model
{
    /// <summary>
    /// A document template record.
    /// </summary>
    public class Formule : Libreria.ZENRELORModel
    {
        private int id;

        private string tipo;

        private string nome;

        private DateTime data;

        private string fileallegato;

        private string filesecondario;

        private int? licenzauso;

        private string area;


        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }

        public string Nome { get => nome; set { nome = value; OnPropertyChanged("Nome"); } }

        public DateTime Data { get => data; set { data = value; OnPropertyChanged("Data"); } }

        public string FileAllegato { get => fileallegato; set { fileallegato = value; OnPropertyChanged("FileAllegato"); } }

        public string FileSecondario { get => filesecondario; set { filesecondario = value; OnPropertyChanged("FileSecondario"); } }

        public int? LicenzaUso { get => licenzauso; set { licenzauso = value; OnPropertyChanged("LicenzaUso"); } }

        /// <summary>
        /// Nota is derived from LicenzaUso and never notifies on bridator own. LicenzaUso's setter does
        /// not raise "Nota", so a bound view keeps the old label until it refreshes. A null
        /// LicenzaUso gives "STANDARD" and any value, including 0, gives "PRIVATA".
        /// </summary>
        public string Nota => LicenzaUso == null? "STANDARD" : "PRIVATA";

        public string Area { get => area; set { area = value; OnPropertyChanged(nameof(Area)); } }


    }
}
