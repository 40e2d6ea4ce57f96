/*
 * A deposit whose properties, except IdSede, write a private backing field and then call the
 * inherited OnPropertyChanged with their own name. The call happens on every assignment, even when
 * the value does not change.
 */
using Libreria;
using LibreriaMagazzino;

namespace EnoWeb.Model
{
    public class Deposito : ZENRELORModel
    {
        int _Id;
        short _IdAziende;
        string _Codice;
        string _Descrizione;
        int? _IdAziendeAttivita;
        byte? _CodiceAttivita;
        int? _EnowebIdDeposito;

        public int Id
        {
            get { return _Id; }
            set { _Id = value; OnPropertyChanged("Id"); }
        }

        public short IdAziende
        {
            get { return _IdAziende; }
            set { _IdAziende = value; OnPropertyChanged("IdAziende"); }
        }
        
        /// <summary>
        /// Codice carries LunghezzaMax(10) and Descrizione carries LunghezzaMax(50). The setters
        /// themselves do not check length, so any string, null included, is stored as given.
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice
        {
            get { return _Codice; }
            set { _Codice = value; OnPropertyChanged("Codice"); }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return _Descrizione; }
            set { _Descrizione = value; OnPropertyChanged("Descrizione"); }
        }


        public int? IdAziendeAttivita
        {
            get { return _IdAziendeAttivita; }
            set { _IdAziendeAttivita = value; OnPropertyChanged("IdAziendeAttivita"); }
        }

        public byte? CodiceAttivita
        {
            get { return _CodiceAttivita; }
            set { _CodiceAttivita = value; OnPropertyChanged("CodiceAttivita"); }
        }

        /// <summary>
        /// IdSede alone is an auto-property, so setting it does not call OnPropertyChanged, unlike
        /// the other properties of this class.
        /// </summary>
        public int? IdSede { get; set; }

        public int? EnowebIdDeposito
        {
            get { return _EnowebIdDeposito; }
            set { _EnowebIdDeposito = value; OnPropertyChanged("EnowebIdDeposito"); }
        }
    }
}
