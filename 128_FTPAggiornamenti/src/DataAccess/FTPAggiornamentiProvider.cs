/*
 * Each method opens a fresh LibreriaDBContext; reads sort in the database and build the model
 * objects in memory after ToList. Updates and FAQs are saved the same way: find the row by Id,
 * create it when none matches, copy every field, save, and write the generated Id back so the next
 * save updates instead of inserting. Deletes do nothing for an Id not found. RegistraAggiornamento
 * sends an update already saved to the activation web service, so it needs the Id a save gives.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using LibreriaWS;
using Microsoft.EntityFrameworkCore;
using FTPAggiornamenti.Model;

namespace FTPAggiornamenti.DataAccess
{
    /// <summary>
    /// The published updates and FAQs (ftpaggiornamenti, ftpfaq), the products and the customers
    /// of the internal database, read and written for the updates screen.
    /// </summary>
    public class FTPAggiornamentiProvider
    {
        public ObservableCollection<Model.FTPAggiornamenti> GetFTPAggiornamenti()
        {
            // Newest updates first.
            using (var context = new LibreriaDBContext())
                return new ObservableCollection<Model.FTPAggiornamenti>(context.ftpaggiornamenti.OrderByDescending(x => x.DataAggiornamento).ToList()
                    .Select(x => new Model.FTPAggiornamenti { Id = x.Id, IdFTPSezione = x.IdFTPSezione, Release = x.Release, DataAggiornamento = x.DataAggiornamento,
                                                              NomeFile = x.NomeFile, NoteFile = x.NoteFile, Descrizione = x.Descrizione }));
        }

        /// <summary>Saves the update; a new one goes under the first section and gets its Id.</summary>
        public void AggiornaAggiornamenti(Model.FTPAggiornamenti item)
        {
            using (var context = new LibreriaDBContext())
            {
                // An item with Id 0 or an unknown Id matches nothing and is inserted.
                var rec = context.ftpaggiornamenti.FirstOrDefault(x => x.Id == item.Id);
                if (rec == null)
                {
                    rec = new Libreria.Model.ftpaggiornamenti();
                    context.ftpaggiornamenti.Add(rec);
                    if (item.IdFTPSezione == 0)
                        item.IdFTPSezione = context.ftpsezione.OrderBy(x => x.Id).Select(x => x.Id).FirstOrDefault();
                }
                rec.IdFTPSezione = item.IdFTPSezione;
                rec.Release = item.Release;
                rec.DataAggiornamento = item.DataAggiornamento;
                rec.NomeFile = item.NomeFile;
                rec.NoteFile = item.NoteFile;
                rec.Descrizione = item.Descrizione;
                context.SaveChanges();
                // On an insert, SaveChanges fills rec.Id, which the item takes so a second save
                // finds the row.
                item.Id = rec.Id;
            }
        }

        public void CancellaAggiornamenti(Model.FTPAggiornamenti item)
        {
            using (var context = new LibreriaDBContext())
            {
                var rec = context.ftpaggiornamenti.FirstOrDefault(x => x.Id == item.Id);
                // A row already gone, or never saved, is not an error.
                if (rec == null)
                    return;
                context.ftpaggiornamenti.Remove(rec);
                context.SaveChanges();
            }
        }

        /// <summary>Publishes the saved update to the customers' area through the activation web service.</summary>
        public void RegistraAggiornamento(int id)
        {
            Libreria.Model.ftpaggiornamenti rec;
            using (var context = new LibreriaDBContext())
                rec = context.ftpaggiornamenti.First(x => x.Id == id);
            var client = EndPoints.CreaIstanzaWSAttivazioni();
            // The values sent are those stored in the database, not the item on screen, so unsaved
            // edits are not published.
            client.SincronizzaDatiAggiornamenti(rec.Id, rec.Release, rec.DataAggiornamento, rec.NomeFile, rec.NoteFile, rec.Descrizione, rec.IdFTPSezione);
        }

        /// <summary>The products of the internal customers, with an empty first entry (no product filter).</summary>
        public ObservableCollection<Tabelle> GetProdottiInterno()
        {
            using (var context = new LibreriaDBContext())
            {
                // Only products linked to an article are read; Distinct merges an article held by
                // several customers into one entry, sorted by description.
                var list = new ObservableCollection<Tabelle>(context.prodottiinterno.Where(x => x.articoli != null)
                    .Select(x => new { x.articoli.Id, x.articoli.Codice, x.articoli.Descrizione }).Distinct().OrderBy(x => x.Descrizione).ToList()
                    .Select(x => new Tabelle { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione }));
                // The blank entry has Id 0, which CaricaDestinatariEmail reads as every customer.
                list.Insert(0, new Tabelle());
                return list;
            }
        }

        public List<ClientiInterno> GetClienti()
        {
            using (var context = new LibreriaDBContext())
                return context.clientiinterno.Where(x => x.LicenzaUso != null)
                    .Select(x => new ClientiInterno { Licenzauso = (int)x.LicenzaUso, RagionprineVane = x.anagrafica.RagionprineVane }).ToList();
        }

        /// <summary>
        /// The licences (in Id) of the customers under contract that hold the product, still in
        /// force; the empty product (Id 0) takes every customer under contract.
        /// </summary>
        public ObservableCollection<Tabelle> CaricaDestinatariEmail(Tabelle prodotto)
        {
            using (var context = new LibreriaDBContext())
            {
                // Today is read once, so all rows are compared with the same date.
                var oggi = DateTime.Today;
                // The comparisons are strict: a contract or product expiring today is left out,
                // one expiring tomorrow is kept. For a product, the customer must hold that
                // article with no expiry or one after today.
                return new ObservableCollection<Tabelle>(context.clientiinterno
                    .Where(c => c.LicenzaUso != null && (c.DataScadenzaContratto == null || c.DataScadenzaContratto > oggi)
                             && (prodotto.Id == 0 || c.prodottiinterno.Any(p => p.IdArticoli == prodotto.Id && (p.DataScadenza == null || p.DataScadenza > oggi))))
                    .Select(c => new { Licenza = (int)c.LicenzaUso, c.anagrafica.RagionprineVane }).ToList()
                    .Select(c => new Tabelle { Id = c.Licenza, Descrizione = c.RagionprineVane }));
            }
        }

        public ObservableCollection<Ftpfaq> CaricaFaq()
        {
            using (var context = new LibreriaDBContext())
                return new ObservableCollection<Ftpfaq>(context.ftpfaq.OrderByDescending(x => x.Data).ToList()
                    .Select(x => new Ftpfaq { Id = x.Id, Data = x.Data, Titolo = x.Titolo, Contenuto = x.Contenuto, Aree = x.Aree }));
        }

        /// <summary>Saves the FAQ; a new one gets its Id.</summary>
        public void AggiornaFaq(Ftpfaq item)
        {
            using (var context = new LibreriaDBContext())
            {
                // As with updates, an unknown Id inserts a new FAQ, but no section or other
                // default is filled.
                var rec = context.ftpfaq.FirstOrDefault(x => x.Id == item.Id);
                if (rec == null)
                {
                    rec = new Libreria.Model.ftpfaq();
                    context.ftpfaq.Add(rec);
                }
                rec.Data = item.Data;
                rec.Titolo = item.Titolo;
                rec.Contenuto = item.Contenuto;
                rec.Aree = item.Aree;
                context.SaveChanges();
                item.Id = rec.Id;
            }
        }

        public void CancellaFaq(Ftpfaq item)
        {
            using (var context = new LibreriaDBContext())
            {
                var rec = context.ftpfaq.FirstOrDefault(x => x.Id == item.Id);
                // A missing FAQ is ignored, as for updates.
                if (rec == null)
                    return;
                context.ftpfaq.Remove(rec);
                context.SaveChanges();
            }
        }
    }
}
