/*
 * Builds the client lists for a view model at construction. It loads the internal clients and
 * selects the first one, then inserts into Anaclienti each internal client whose registry data has
 * no match there and has enough address data. Clients without a match that lack that data are
 * added as text lines to ListaNonCaricabili. PropertyChanged is raised by name through
 * OnPropertyChanged.
 */
using ClientiInterno.Model;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Net.WebSockets;
using System.Text.Json;
using System.Windows;

namespace ClientiInterno.VVModel
{
    public partial class ClientiInternoVVM : INotifyPropertyChanged
    {

        public List<FE> ListaFE { get; set; }
        public List<FEAnno> ListaFEAnno { get; set; }

        public List<Anaclienti> ListaClienti {  get; set; }
        public List<Model.Prodotticanoni> listadominiimportona { get; set; }
        public AziendaAB aziendaAB { get; set; }
        public Anaclienti clienti { get; set; }

        public Attivazioni.ModelloSiges.Programmi programmi { get; set; }
        public List<FE> ListaFE2 { get; set; }
        public List<FEAnno> ListaFEAnno2 { get; set; }

        /// <summary>
        /// Loading runs inside the constructor, so creating the view model calls DAL right away.
        /// </summary>
        public ClientiInternoVVM()
        {
            initListaClienti();
        }

        /// <summary>
        /// Each loading step is guarded by a null check, so a repeat call reloads nothing already
        /// loaded. Only the final VerificaClienti assignment runs on every call.
        /// </summary>
        public void initListaClienti()
        {
            bool utentedainserire=false;
            bool clienteNuovo = false;  
            if (ListaClientiInterni == null)
            {
                ListaClientiInterni = DAL.ClientiInterno_GetLista(true);
                // FirstOrDefault yields null when the list is empty.
                ClientiInternoSelezionato = ListaClientiInterni.FirstOrDefault();
            }

            if (ListaClienti is null)
            {
                Utente.NC.Current.Carica();
                Boolean verifica=false;
                
                foreach (Model.ClientiInterno c in ListaClientiInterni)
                {
                    verifica = false;
                    // DAL.Anaclienti_GetLista() is called once for each internal client. A match
                    // needs both CodiceFiscale and PartitaIVA to be equal. c.Anagrafica is read
                    // without a null check, so every internal client needs one.
                    foreach (Anaclienti ac in DAL.Anaclienti_GetLista())
                    {
                        if (c.Anagrafica.CodiceFiscale == ac.Codicefiscale && c.Anagrafica.PartitaIVA == ac.Partitaiva)
                        {
                            verifica = true;
                        }
                    }
                    // Inserts only when there is no match, Denominazione, NomeComune and
                    // IndirizzoLegale are non-null, and CAPLegale differs from ""; a null
                    // CAPLegale passes this test.
                    if (!verifica && c.Anagrafica.Denominazione is not null && c.Anagrafica.NomeComune is not null && c.Anagrafica.IndirizzoLegale is not null && c.Anagrafica.CAPLegale != "")
                    {
                        // Nuove anagrafiche
                        clienti = new Anaclienti();
                        clienti.Denominazione = c.Anagrafica.Denominazione;
                        clienti.Tipopersona = c.Anagrafica.TipoPersona;
                        clienti.Comune = c.Anagrafica.DescrizioneComuneLegale.Left(40);
                        clienti.Provincia = c.Anagrafica.DescrizioneProvinciaLegale.Left(2);
                        clienti.Capcomune = c.Anagrafica.CAPLegale;
                        clienti.Indirizzo= c.Anagrafica.IndirizzoLegale;
                        clienti.Codicefiscale= c.Anagrafica.CodiceFiscale;
                        clienti.Partitaiva= c.Anagrafica.PartitaIVA;
                        DAL.Insert(clienti);
                    }
                    else { if (!verifica) ListaNonCaricabili += c.Anagrafica.Denominazione + " "+c.Anagrafica.Anagrafe + "\r\n"; }
                }
                // Reloaded after the loop so that the list is read after the inserts.
                ListaClienti = DAL.Anaclienti_GetLista();
            }
            // Sits outside both guards, so it runs on every call.
            ListaclientiWinxp = VerificaClienti("Win-XP");            
        }


        public List<FE> ListaFENew { get; set; }
        public List<FEAnno> ListaFEAnnoNew { get; set; }


        public ObservableCollection<FEAnno> ListaFEAnnoVariati { get; set; }

        string Codice = "CODICE_PLACEHOLDER";
        string Pwd = "PASSWORD_PLACEHOLDER";
        public ObservableCollection<FE> ListaFEDaCaricare { get; set; }


        /// <summary>
        /// Both lists start empty rather than null.
        /// </summary>
        List<ImportaProgrammi> listaimportaprogrammi = new List<ImportaProgrammi>();
        List<ImportaProgrammi> listaimportacanoni = new List<ImportaProgrammi>();
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// The null-conditional call makes this a no-op when nothing is subscribed.
        /// </summary>
        public void OnPropertyChanged(string name)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(name));
        }
    }
}
