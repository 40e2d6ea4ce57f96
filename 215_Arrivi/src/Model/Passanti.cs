/*
 * Holds a walk-in stay for binding: room, departure, description, guest count, arrangement, price,
 * channel, vehicle data and the linked customer. Every setter stores its value and raises a change
 * notification under the property's own name. The AnagraficaCliente setter also writes
 * IdAnagrafica and sometimes Descrizione, so a single assignment can raise up to three
 * notifications.
 */
using GestioneAnagrafica.Abstract;
using GestioneAnagrafica.Model;
using Libreria;
using Newtonsoft.Json;
using Arrivi.Model;
using Microsoft.EntityFrameworkCore;
using System;

namespace Arrivi.Model
{
    public class Passanti : ZENRELORModel
    {


        #region Proprieta

        public int IdCamera
        {
            get { return idcamera; }
            set { idcamera = value; OnPropertyChanged("IdCamera"); }
        }
        private int idcamera;
        

        public DateTime DataPartenza
        {
            get { return datapartenza; }
            set { datapartenza = value; OnPropertyChanged("DataPartenza"); }
        }
        private DateTime datapartenza;


        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        private string descrizione;


        public int NumeroOspiti
        {
            get { return numeroospiti; }
            set { numeroospiti = value; OnPropertyChanged("NumeroOspiti"); }
        }
        private int numeroospiti;


        public int IdArrangiamento
        {
            get { return idarrangiamento; }
            set { idarrangiamento = value; OnPropertyChanged("IdArrangiamento"); }
        }
        private int idarrangiamento;


        public decimal Prezzo
        {
            get { return prezzo; }
            set { prezzo = value; OnPropertyChanged("Prezzo"); }
        }
        private decimal prezzo;


        public int IdCanale
        {
            get { return idcanale; }
            set { idcanale = value; OnPropertyChanged("IdCanale"); }
        }
        private int idcanale;


        public string Veicolo
        {
            get { return veicolo; }
            set { veicolo = value; OnPropertyChanged("Veicolo"); }
        }
        private string veicolo;


        public string Targa
        {
            get { return targa; }
            set { targa = value; OnPropertyChanged("Targa"); }
        }
        private string targa;


        public string Colore
        {
            get { return colore; }
            set { colore = value; OnPropertyChanged("Colore"); }
        }
        private string colore;


        /// <summary>
        /// Normally kept in step by AnagraficaCliente, but it can also be set on its own, which
        /// leaves the object reference unchanged.
        /// </summary>
        public int? IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
        }
        private int? idanagrafica;


        /// <summary>
        /// Setting the customer keeps IdAnagrafica in step: null clears it, otherwise it takes
        /// value.Id. Descrizione is filled from RagionprineVane only when it is still empty, so a
        /// description already typed by the user is kept.
        /// </summary>
        public Anagrafica AnagraficaCliente
        {
            get { return anagraficacliente; }
            set { 
                // The backing field is stored first, so handlers for the IdAnagrafica and
                // Descrizione notifications that fire next already see the new customer.
                anagraficacliente = value;
                // Clearing the customer empties the id but leaves Descrizione as it was.
                if (value == null) IdAnagrafica = null;
                else
                {
                    IdAnagrafica = value.Id;
                    // A description made only of spaces is not empty, so it is kept. Assigning the
                    // same customer again does not overwrite a description that has since been
                    // filled.
                    if (string.IsNullOrEmpty(Descrizione)) Descrizione = value.RagionprineVane;
                }
                // This notification is raised after the dependent ones, on every assignment,
                // including null or the same value.
                OnPropertyChanged("AnagraficaCliente"); 
            }
        }
        private Anagrafica anagraficacliente;

        #endregion

    }
}
