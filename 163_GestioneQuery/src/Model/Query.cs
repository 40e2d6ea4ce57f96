/*
 * Holds a saved SQL query: its command text, its named parameters and a flag, each raising a
 * change notification when set. GestioneQueryVVM reads a Query back from a formula's Base64
 * FileAllegato with XmlSerializer.
 */
using System.Collections.Generic;
using System.Xml.Serialization;

namespace GestioneQuery.Model
{
    public class Query:Libreria.ZENRELORModel
    {
        [XmlAttribute]
        private bool swquery;
        public bool swQuery
        {
            get { return swquery; }
            set
            {
                swquery = value;
                OnPropertyChanged(nameof(swQuery));
            }
        }

        private List<Parametro> parametri;
        public List<Parametro> Parametri
        {
            get { return parametri; }
            set
            {
                parametri = value;
                OnPropertyChanged(nameof(Parametri));
            }
        }

        private string command;
        public string Command
        {
            get { return command; }
            set
            {
                command = value;
                OnPropertyChanged(nameof(Command));
            }
        }

        /// <summary>
        /// Parametri starts as an empty list, so a query created by NuovaQuery can take parameters
        /// right away.
        /// </summary>
        public Query()
        {
            this.Parametri = new List<Parametro>();
        }
    }
}
