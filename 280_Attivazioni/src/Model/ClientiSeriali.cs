/*
 * Cliente holds contract, licence and feature values plus a Seriali list of ClientiSeriali rows,
 * each of which points back to a Cliente through ClienteInterno. Nothing here keeps the two sides
 * in step, so the code that fills them must link both. Most Cliente setters store the value and
 * then call OnPropertyChanged with a string that must stay equal to the property's name when a
 * property is renamed.
 */
using Libreria;
using System;
using System.Collections.Generic;

namespace Attivazioni.Model
{
    /// <summary>
    /// Links a serial to bridator customer; it raises no change notifications, so edits are not pushed
    /// to bound views.
    /// </summary>
    public class ClientiSeriali
    {
        public int Id { get; set; }
        public Cliente ClienteInterno { get; set; }
        public string Seriale { get; set; }
        public string Stato { get; set; }
    }

    public class Cliente : ZENRELORModel
    {
        public int Id { get; set; }
        /// <summary>
        /// nomecliente is public, so writing it directly skips the NomeCliente setter and raises no
        /// notification.
        /// </summary>
        public string nomecliente;
        public string NomeCliente
        {
            get { return nomecliente; }
            set
            {
                nomecliente = value;
                OnPropertyChanged("NomeCliente");
            }
        }
        /// <summary>
        /// Backing store for RagionprineVane; only the public property raises the change
        /// notification.
        /// </summary>
        private string ragionprinevane { get; set; }
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        /// <summary>
        /// ContrattoBloccato, LicenzaUso and NumeroPostazioni are auto-properties, so unlike their
        /// neighbours they change without notifying.
        /// </summary>
        public bool? ContrattoBloccato { get; set; }
        private DateTime? datascadenzacontratto;
        public DateTime? DataScadenzaContratto
        {
            get { return datascadenzacontratto; }
            set
            {
                datascadenzacontratto = value;
                OnPropertyChanged("DataScadenzaContratto");
            }
        }
        public short? LicenzaUso { get; set; }
        /// <summary>
        /// As a byte, NumeroPostazioni only holds 0 to 255, and assigning a larger int needs an
        /// explicit cast.
        /// </summary>
        public byte NumeroPostazioni { get; set; }
        /// <summary>
        /// Fields declared with no modifier are private, so the properties below are the only way
        /// in from outside the class.
        /// </summary>
        int? numerocedolinianno;
        public int? NumeroCedoliniAnno
        {
            get { return numerocedolinianno; }
            set
            {
                numerocedolinianno = value;
                OnPropertyChanged("NumeroCedoliniAnno");
            }
        }
        bool? swassistenzaestesa;
        /// <summary>
        /// The notification string keeps the lowercase "sw" prefix exactly as the property is
        /// declared. A listener matching on a capitalised name would miss it.
        /// </summary>
        public bool? swAssistenzaEstesa
        {
            get { return swassistenzaestesa; }
            set
            {
                swassistenzaestesa = value;
                OnPropertyChanged("swAssistenzaEstesa");
            }
        }
        bool? swcloud;
        public bool? swCloud
        {
            get { return swcloud; }
            set
            {
                swcloud = value;
                OnPropertyChanged("swCloud");
            }
        }
        int? numeroaziendegaedocumenti;
        public int? NumeroAziendeGAEDocumenti
        {
            get { return numeroaziendegaedocumenti; }
            set
            {
                numeroaziendegaedocumenti = value;
                OnPropertyChanged("NumeroAziendeGAEDocumenti");
            }
        }
        /// <summary>
        /// IdAnagrafica is a non-nullable int, so a Cliente that was never assigned one reports 0
        /// rather than null.
        /// </summary>
        int idanagrafica;
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }
        short? licenzausorivenditore;
        public short? LicenzaUsoRivenditore
        {
            get { return licenzausorivenditore; }
            set
            {
                licenzausorivenditore = value;
                OnPropertyChanged("LicenzaUsoRivenditore");
            }
        }
        string loginsito;
        public string LoginSito
        {
            get { return loginsito; }
            set
            {
                loginsito = value;
                OnPropertyChanged("LoginSito");
            }
        }
        string passwordsito;
        public string PasswordSito
        {
            get { return passwordsito; }
            set
            {
                passwordsito = value;
                OnPropertyChanged("PasswordSito");
            }
        }
        bool? swassistenzabloccata;
        public bool? swAssistenzaBloccata
        {
            get { return swassistenzabloccata; }
            set
            {
                swassistenzabloccata = value;
                OnPropertyChanged("swAssistenzaBloccata");
            }
        }
        /// <summary>
        /// Seriali is not initialised here, so it is null until a list is assigned and callers must
        /// check for null before enumerating it.
        /// </summary>
        public List<ClientiSeriali> Seriali { get; set; }
    }
}
