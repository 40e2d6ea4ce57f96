/*
 * Masks the names of guests whose stay ended long enough ago, counts police-registration records
 * for a closing date, and copies each activity's yearly data into the next year. Each method opens
 * and disposes its own database context, so no state is shared between calls. Before adding a
 * next-year row, the yearly copy looks for an existing one through a separate context.
 */
using System;
using System.Data.Common;
using System.Linq;
using ChiusuraGiornaliera.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using ElencoPartiti;
using ChiusuraGiornaliera.Models;
using Libreria.GestioneDatiGenerali;
using Libreria.Logs;
using System.Windows.Controls;
using StampaCassa.Models;
using GestioneUI;
using Libreria.GestioneConservazione;
using GestioneWS;
using Main;
using ArchiviazioneDocumenti;
using Libreria.GestioneApplicazione;
using System.Net.Http;
using GestioneAnagrafica.Models;
using ChiusuraGiornaliera.GestioneFattElettroniche;
using Libreria.ModelliMagazzino;
using GestioneRevolutionCloud;
using LibreriaWS;
using LibreriaXMLReg;
using GestioneFatturazioneElettronica;
using System.Text.Json;
using System.Text.Json.Nodes;
using GestioneDocXmlReg;
using GestioneRicevute;
using DataRow = Libreria.Model.DataRow;
using Microsoft.EntityFrameworkCore;
using Prenotazioni.Model;
using Prenotazioni.Providers;

namespace ChiusuraGiornaliera.DataAccess
{
    public partial class ChiusuraGiornalieraProvider
    {

        #region DataHotel
        internal void AggiornaDatiPrivacy(Obvitix obviTixCorrente)
        {
            // A null or zero retention period turns name masking off entirely.
            if (FunzioniNumeriche.IsNullOrZero(obviTixCorrente.GiorniCancellazioneDati)) return;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // One extra day is added to the retention period, so 30 days gives a cutoff of
                // DataLavoro minus 31 days.
                var datacancell = obviTixCorrente.DataLavoro.AddDays(((byte)(obviTixCorrente.GiorniCancellazioneDati + 1)) * -1);

                // Picks guests who departed on or before the cutoff, are not present, gave
                // consent, have no FT or NC document, and whose surname does not already start
                // with XXX.
                var res = (from Tcomp in DNROC.prenotazionicomponenti
                            where (Tcomp.prenotazionidettaglio.DataPartenza <= datacancell)
                            && (Tcomp.swPresente == false)
                            && (Tcomp.anagrafica.swConsensoConservazione == true)
                            && (Tcomp.anagrafica.cassa.FirstOrDefault(x => x.TipoDocumento == "FT" || x.TipoDocumento == "NC") == null)
                            && (Tcomp.anagrafica.Cognome.Substring(0, 3) != "XXX")
                            select new { componente = Tcomp, anagrafica = Tcomp.anagrafica }).ToList();

                foreach(var item in res)
                {
                    // Reloads the person by Id in the same context so the changes are tracked and
                    // saved.
                    var x = DNROC.anagrafica.FirstOrDefault(x => x.Id == item.anagrafica.Id);
                    if(x != null)
                    {
                        // The first three characters are overwritten with XXX, e.g. "Rossi"
                        // becomes "XXXsi" and "Ros" becomes "XXX". Masking an already masked name
                        // leaves it unchanged, so a person listed under several components stays
                        // consistent.
                        if(x.Cognome.Length < 4) x.Cognome = "XXX";
                        else x.Cognome = "XXX" + x.Cognome.Substring(3);
                        if (x.Nome.Length < 4) x.Nome = "XXX";
                        else x.Nome = "XXX" + x.Nome.Substring(3);
                        // The combined name field is rebuilt from the masked parts so it holds no
                        // original characters.
                        x.RagionprineVane = x.Cognome + " " + x.Nome;
                        DNROC.SaveChanges();
                    }
                }

            }
        }

        #region gestione scheda PS

        internal int VerificaSchedeps(DateTime datachiusura)
        {
            int ret = 0;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The date is compared for exact equality, so any time part in datachiusura must
                // match the stored value.
                ret = DNROC.schedeps.Count(x => x.Data == datachiusura);
            }
            return ret;
        }

        internal void AggiornaDatiAnnualiAttivita(int annochiusura)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var listaDatiAnnuali = DNROC.aziendeattivitadatiannuali.Where(x => x.Anno == annochiusura).ToList();
                foreach(var datiann in listaDatiAnnuali)
                {
                    // Activities that already have a next-year row are skipped, so running the
                    // closing again does not create duplicates.
                    if (!EsisteDatiAnnualiAttivita(datiann.IdAttivita, annochiusura +1))
                    {
                        aziendeattivitadatiannuali daanno = new aziendeattivitadatiannuali();
                        GestioneDB.CopiaProprieta(datiann, daanno);
                        // Id is reset so the database assigns a new key instead of reusing the
                        // copied one.
                        daanno.Id = 0;
                        // Anno was copied from annochiusura, so the new row gets annochiusura + 1.
                        daanno.Anno = daanno.Anno + 1;
                        daanno.AperturaEffettuata = false;
                        daanno.ChiusuraEffettuata = false;
                        DNROC.aziendeattivitadatiannuali.Add(daanno);
                        DNROC.SaveChanges();
                    }
                }
            }
        }

        private bool EsisteDatiAnnualiAttivita(int idAttivita, int annonuovo)
        {
            bool ret = false;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var res = DNROC.aziendeattivitadatiannuali.FirstOrDefault(x => x.IdAttivita == idAttivita && x.Anno == annonuovo);
                if(res != null) ret = true;
            }
            return ret;
        }

        #endregion

        #endregion

    }
}
