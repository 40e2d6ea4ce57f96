/*
 * Holds an id, a description and a short company id, with each setter storing the value and
 * raising OnPropertyChanged under the property name. There is no IDataErrorInfo indexer, so
 * nothing here marks any field as required.
 */
using Libreria;
using System.Net.Http.Json;
using System.Security.Cryptography;
using System.Security.Policy;
using System.Windows.Ink;

namespace MenuHotel.Model
{
    public class Strutturericettive : ZENRELORModel
    {
        private int id;
        private string descrizione;
        private short idazienda;

        public int Id
        {
            get { return this.id; }
            set
            {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return this.descrizione; }
            set
            {
                this.descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// IdAzienda is a short, like IdAziende on Articoli.
        /// </summary>
        public short IdAzienda
        {
            get { return this.idazienda; }
            set
            {
                this.idazienda = value;
                this.OnPropertyChanged("IdAzienda");
            }
        }
    }
}
