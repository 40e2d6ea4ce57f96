/*
 * Plain data classes for the licence-activation screens. Cliente holds the customer's activation
 * record and its module list, Moduli holds one module row, and Licenze, Gruppo and Utenti are the
 * rows of the licence, group and user lists. In Cliente and Moduli, the properties with backing
 * fields call the inherited OnPropertyChanged in their setters, while the auto-properties raise
 * nothing. The view model in this document fills Cliente from the provider and overwrites five of
 * its fields after an activation passes its checks.
 */
using System;
using System.Collections.Generic;
using Libreria;

namespace AbilitazioneSoftware.Model
{
    public class Cliente : ZENRELORModel
    {
    string ragionprinevane;
    [LunghezzaMax(50)]
    public string RagionprineVane
        {get{return ragionprinevane;}
            set {ragionprinevane = value;OnPropertyChanged("RagionprineVane");}}
        int licenzauso;
        [CifreIntere(5)]
    public int LicenzaUso 
        {get{return licenzauso;}
        set {licenzauso = value;OnPropertyChanged("LicenzaUso");}}
        /// <summary>
        /// As a byte this holds 0–255, and the view model fills it with an explicit (byte) cast of
        /// the service's NrPostazioni.
        /// </summary>
        byte nrpostazioni;
        [CifreIntere(3)]
    public byte NrPostazioni 
        {get{return nrpostazioni;}
        set {nrpostazioni = value;OnPropertyChanged("NrPostazioni");}}
        string attivazione;
        [LunghezzaMax(20)]
    public string Attivazione 
        {get{return attivazione;}
        set {attivazione = value;OnPropertyChanged("Attivazione");}}
    /// <summary>
    /// This is an auto-property, so setting it raises no change notification.
    /// </summary>
    public byte IdCliente { get; set; }
    int? numerocedolinianno;
    public int? NumeroCedoliniAnno
    {
        get { return numerocedolinianno; }
        set { numerocedolinianno = value; OnPropertyChanged("NumeroCedoliniAnno"); }
    }
    /// <summary>
    /// This is copied straight from the service's swCloud on activation and raises no change
    /// notification when set.
    /// </summary>
    public bool? swCloud { get; set; }
    /// <summary>
    /// This is compared with the serial returned by the activation service, and any mismatch
    /// rejects the activation.
    /// </summary>
    public string Seriale { get; set;}
    int? numeroaziendegaedocumenti;
    public int? NumeroAziendeGaeDocumenti
    {
        get { return numeroaziendegaedocumenti; }
        set { numeroaziendegaedocumenti = value; OnPropertyChanged("NumeroAziendeGaeDocumenti"); }
    }

    /// <summary>
    /// There is no initializer, so this is null on a new Cliente until something assigns it.
    /// </summary>
    public List<Moduli> ListaModuli { get; set;}
}
    /// <summary>
    /// One licensed module with bridator expiry date and quantity; null in either means no value.
    /// </summary>
    public class Moduli : ZENRELORModel, ICloneable
    {
        public byte Id { get; set; }
        public string Descrizione { get; set; }
        DateTime? datascadenza;
        public DateTime? DataScadenza
        {
            get { return datascadenza; }
            set { datascadenza = value; OnPropertyChanged("DataScadenza"); }
        }
        int? quantita;
        public int? Quantita
        {
            get{return quantita;}
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }
        
        /// <summary>
        /// Unlike DataScadenza and Quantita, this raises no change notification when it is set.
        /// </summary>
        public bool Selezionato {get;set;}
    }

    /// <summary>
    /// LicenzaUso is a string here, while Cliente.LicenzaUso is an int, and the view model passes
    /// this string unchanged to the provider calls.
    /// </summary>
    public class Licenze
    {
        public string LicenzaUso { get; set; }
        public string Descrizione { get; set; }
        public int NumeroGruppi { get; set;}
    }

    public class Gruppo
    {
        public string Nome { get; set; }
    }

    public class Utenti
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
