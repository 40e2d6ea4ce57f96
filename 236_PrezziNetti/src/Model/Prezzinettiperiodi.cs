/*
 * One validity period, holding its article rows in ListaArticoli; each of those rows points back
 * to this Id through IdPrezziNettiPeriodo. Setters store the value and then call OnPropertyChanged
 * with the property's name. The IDataErrorInfo indexer requires both validity dates to be set.
 */
using Microsoft.VisualBasic;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace PrezziNetti.Model
{
    /// <summary>
    /// One validity period of a price list, linked to bridator header by IdPrezziNetti and owning bridator
    /// articles.
    /// </summary>
    public class Prezzinettiperiodi : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idprezzinetti;
        public int IdPrezziNetti
        {
            get { return idprezzinetti; }
            set
            {
                idprezzinetti = value;
                OnPropertyChanged("IdPrezziNetti");
            }
        }

        private DateTime datainiziovalidita;
        /// <summary>
        /// A non-nullable DateTime defaults to DateTime.MinValue, which the indexer treats as "not
        /// set".
        /// </summary>
        public DateTime DataInizioValidita
        {
            get { return datainiziovalidita; }
            set
            {
                datainiziovalidita = value;
                OnPropertyChanged("DataInizioValidita");
            }
        }

        private DateTime datafinevalidita;
        public DateTime DataFineValidita
        {
            get { return datafinevalidita; }
            set
            {
                datafinevalidita = value;
                OnPropertyChanged("DataFineValidita");
            }
        }

        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset, then both dates are checked on every call, so it ends false if
                // either is still MinValue. For example, with a start date set and the end date
                // unset, asking for DataInizioValidita returns null but IsValid is still false.
                // Only the column being asked about gets the message.
                IsValid = true;
                string msgCampoObbligatorio = "Campo obbligatorio";

                string result = null;

                if (this.DataInizioValidita == DateTime.MinValue)
                {
                    IsValid = false;
                    { if (columnName == "DataInizioValidita") { result = msgCampoObbligatorio; } }
                }

                if (this.DataFineValidita == DateTime.MinValue)
                {
                    IsValid = false;
                    { if (columnName == "DataFineValidita") { result = msgCampoObbligatorio; } }
                }

                return result;
            }
        }

        private ObservableCollection<Prezzinettiarticoli>? listaarticoli;
        /// <summary>
        /// Null until assigned, so callers must create the collection before adding article rows.
        /// </summary>
        public ObservableCollection<Prezzinettiarticoli>? ListaArticoli
        {
            get { return listaarticoli; }
            set
            {
                listaarticoli = value;
                OnPropertyChanged("ListaArticoli");
            }
        }
    }
}
