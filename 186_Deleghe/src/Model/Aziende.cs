/*
 * Extends the shared company model with payment type, representative, foundation date and a list
 * of bank accounts. ContiCorrenti pairs an IBAN with a bank name, and its setters store each value
 * and call OnPropertyChanged with the property's name.
 */
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace Deleghe.Model
{
    /// <summary>
    /// Company extended with the payment type, bridator representative and the bank accounts offered for
    /// payment.
    /// </summary>
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {
        public string TipoVersamentoF24 { get; set; }
        public GestioneAnagrafica.Model.Anagrafica AnagraficaAzienda { get; set; }
        public Aziendecarichprinevani Rappresentante { get; set; }
        public GestioneAnagrafica.Model.Anagrafica AnagraficaRappresentante { get; set; }
        public string Iban { get; set; }
        public DateTime? DataCostituzione { get; set; }
        ObservableCollection<ContiCorrenti> listaiban;
        /// <summary>
        /// Replacing the whole list reports a change of ListaIban. Adding or removing items is
        /// signalled by the ObservableCollection itself.
        /// </summary>
        public ObservableCollection<ContiCorrenti> ListaIban {  get { return listaiban; } set { listaiban = value; OnPropertyChanged("ListaIban"); } }

        /// <summary>
        /// Starts with an empty list, so callers can add accounts without checking for null.
        /// </summary>
        public Aziende() { this.ListaIban=new ObservableCollection<ContiCorrenti>(); }
    }
    public class ContiCorrenti : ZENRELORModel { string iban; public string Iban { get { return iban; } set { iban = value; OnPropertyChanged("Iban"); } } 
                                            string banca; public string Banca { get { return banca; } set { banca = value; OnPropertyChanged("Banca"); } } 
    }
}
