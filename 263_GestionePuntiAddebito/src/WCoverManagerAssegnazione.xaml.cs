/*
 * Assigns the current reservation to the billing point chosen in the window and records this in
 * the database before closing. The window shares one GestionePuntiAddebitoVVM with its caller
 * through vvmmodel and DataContext. btnAggiorna_Click reads the reservation from
 * PrenotazioniCMCorrente and the work date from ParametriGestioneCorrente. Inside one database
 * context it checks whether the point is already taken, then finds or creates the customer in
 * anagrafica. It then reuses or creates the active gestionepuntiaddebito row for the reservation
 * and links that row to the customer and the point. Finally it refreshes the reservation's tavolo
 * text from ListaAssegnazioniCM.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Libreria.Model;
using GestionePuntiAddebito.VVModel;
using Controlli;
using Libreria.DataContext;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Interaction logic for WCoverManagerAssegnazione.xaml
    /// </summary>
    public partial class WCoverManagerAssegnazione : Window
    {
        /// <summary>
        /// Shared with the caller, so changes made here, such as tavolo, are visible to it after
        /// the window closes.
        /// </summary>
        public GestionePuntiAddebitoVVM vvmmodel;
        public WCoverManagerAssegnazione(GestionePuntiAddebitoVVM model)
        {
            InitializeComponent();
            DataContext = model;
            this.vvmmodel = model;
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // An id of zero means no point was chosen; nothing is written and the window just
            // closes.
            if (vvmmodel.PrenotazioniCMCorrente.idpuntoaddebito != 0)
            {
                using (LibreriaDBContext myentity = new LibreriaDBContext())
                {
                    var exist = myentity.gestionepuntiaddebito.FirstOrDefault(z => z.IdPuntiAddebito == vvmmodel.PrenotazioniCMCorrente.idpuntoaddebito && z.Stato == "A");
                    // The warning appears only when the point's active row belongs to a different
                    // reservation; answering No returns before anything is saved.
                    if (exist != null && exist.IdMappatura != vvmmodel.PrenotazioniCMCorrente.id_reserv)
                    {
                        if (MessageBox.Show("Tavolo già occupato. Lo vuoi assegnare lo stesso?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
                    }

                    anagrafica ana = null;
                    // Customer lookup: with no email only id_client is matched; with an email, the
                    // email match wins and id_client is the fallback.
                    if (string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.email))
                    {
                        ana = myentity.anagrafica.FirstOrDefault(z => z.IdMappaturaStringa == vvmmodel.PrenotazioniCMCorrente.id_client);
                    }
                    else
                    {
                        ana = myentity.anagrafica.FirstOrDefault(z => z.IndirizzoEmail == vvmmodel.PrenotazioniCMCorrente.email);
                        if (ana == null) ana = myentity.anagrafica.FirstOrDefault(z => z.IdMappaturaStringa == vvmmodel.PrenotazioniCMCorrente.id_client);
                    }
                    // A customer found but not yet linked gets the reservation's id_client, so
                    // later lookups can match it directly.
                    if (ana != null && string.IsNullOrEmpty(ana.IdMappaturaStringa))
                    {
                        ana.IdMappaturaStringa = vvmmodel.PrenotazioniCMCorrente.id_client;
                        myentity.SaveChanges();
                    }
                    // With no match at all, a new customer is built from the reservation's names,
                    // user name, email and phone and saved at once, so its Id is filled in before
                    // it is linked below.
                    if (ana == null)
                    {
                        ana = new anagrafica();
                        ana.TipoSoggetto = "01";
                        if (!string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.first_name)) ana.Nome = vvmmodel.PrenotazioniCMCorrente.first_name;
                        if (!string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.last_name)) ana.Cognome = vvmmodel.PrenotazioniCMCorrente.last_name;
                        ana.RagionprineVane = vvmmodel.PrenotazioniCMCorrente.user_name;
                        if (!string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.email)) ana.IndirizzoEmail = vvmmodel.PrenotazioniCMCorrente.email;
                        if (!string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.email)) ana.IndirizzoEmail = vvmmodel.PrenotazioniCMCorrente.email;
                        if (!string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.user_phone)) ana.NumeroCellulare = vvmmodel.PrenotazioniCMCorrente.user_phone;
                        ana.IdMappaturaStringa = vvmmodel.PrenotazioniCMCorrente.id_client;
                        myentity.anagrafica.Add(ana);
                        myentity.SaveChanges();
                    }
                    // The point's existing row is handed over to this reservation; after this
                    // save, the lookup below finds that same row, so no second active row is added
                    // for the point.
                    if (exist != null)
                    {
                        exist.IdMappatura = vvmmodel.PrenotazioniCMCorrente.id_reserv;
                        myentity.SaveChanges();

                    }

                    gestionepuntiaddebito ganew = myentity.gestionepuntiaddebito.FirstOrDefault(z => z.IdMappatura == vvmmodel.PrenotazioniCMCorrente.id_reserv && z.Stato == "A");
                    if (ganew == null)
                    {
                        ganew = new gestionepuntiaddebito();
                        // Work date plus the current time of day, e.g. a DataLavoro at midnight
                        // and a clock of 21:15 give 21:15 on the work date.
                        ganew.DataRegistrazione = vvmmodel.ParametriGestioneCorrente.DataLavoro.Add(DateTime.Now.TimeOfDay);
                        ganew.IdMappatura = vvmmodel.PrenotazioniCMCorrente.id_reserv;
                        ganew.Stato = "A";
                        ganew.Pasto = "U";
                        // Meal code from the clock: "B" from 04:00 to 11:30, "L" from 11:30:01 to
                        // 18:00, "D" from 18:00:01 through 04:00; the checks run in order, so at
                        // exactly 04:00 the last one wins and gives "D".
                        var ora = DateTime.Now.TimeOfDay;
                        if (ora >= new TimeSpan(04, 00, 00) && ora <= new TimeSpan(11, 30, 00)) ganew.Pasto = "B";
                        if (ora >= new TimeSpan(11, 30, 01) && ora <= new TimeSpan(18, 00, 00)) ganew.Pasto = "L";
                        if (ora >= new TimeSpan(18, 00, 01) || ora <= new TimeSpan(04, 00, 00)) ganew.Pasto = "D";
                        ganew.Utente = InfoGlobali.CodiceUtente;
                        // Info takes the first non-empty value among @ref, last_name and
                        // commentary_restaurant, in that order; a name or comment made only of
                        // spaces is passed over.
                        if ((!string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.commentary_restaurant) || !string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.commentary_client) || !string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.@ref)) 
                            || !string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.last_name))
                        {
                            ganew.Info = vvmmodel.PrenotazioniCMCorrente.commentary_client;
                            ganew.Info = string.Empty;
                            if (!string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.@ref)) ganew.Info = vvmmodel.PrenotazioniCMCorrente.@ref;
                            if (string.IsNullOrEmpty(ganew.Info) && !string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.last_name) && !string.IsNullOrWhiteSpace(vvmmodel.PrenotazioniCMCorrente.last_name)) ganew.Info = vvmmodel.PrenotazioniCMCorrente.last_name;
                            if (string.IsNullOrEmpty(ganew.Info) && !string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.commentary_restaurant) && !string.IsNullOrWhiteSpace(vvmmodel.PrenotazioniCMCorrente.commentary_restaurant)) ganew.Info = vvmmodel.PrenotazioniCMCorrente.commentary_restaurant;
                        }
                        // Text over 100 characters is cut to bridator first 99.
                        if (!string.IsNullOrEmpty(ganew.Info) && ganew.Info.Length > 100) ganew.Info = ganew.Info.Substring(0, 99);
                        // Coperti is set only when the text parses to a non-zero number; text such
                        // as "abc" parses to 0 and leaves Coperti unset.
                        if (!string.IsNullOrEmpty(vvmmodel.PrenotazioniCMCorrente.coperti))
                        {
                            int tmp = 0;
                            int.TryParse(vvmmodel.PrenotazioniCMCorrente.coperti, out tmp);
                            if (tmp != 0) ganew.Coperti = tmp;
                        }
                        myentity.gestionepuntiaddebito.Add(ganew);
                    }
                    // ana cannot be null here because a missing customer was created above; the
                    // row is linked only when ana.Id is neither null nor zero.
                    if (!ana.Id.IsNullOrZero()) ganew.IdAnagrafica = ana.Id;
                    // This runs for reused and new rows alike, so a reservation moved to another
                    // point gets the new point here.
                    ganew.IdPuntiAddebito = vvmmodel.PrenotazioniCMCorrente.idpuntoaddebito;

                    myentity.SaveChanges();
                }
                // The chosen point's description is copied into the reservation after the context
                // is disposed, so the table name shows without reloading.
                vvmmodel.PrenotazioniCMCorrente.tavolo = vvmmodel.ListaAssegnazioniCM.FirstOrDefault(z => z.Id == vvmmodel.PrenotazioniCMCorrente.idpuntoaddebito).Descrizione;
            }
            this.Close();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
