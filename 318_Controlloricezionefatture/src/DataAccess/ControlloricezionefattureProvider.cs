using Controlloricezionefatture.Model;
using Libreria;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Media.TextFormatting;

namespace Controlloricezionefatture.DataAccess
{
    public class ControlloricezionefattureProvider
    {
        /// <summary>
        /// The current company's depots, with the code of their activity where they have one.
        /// </summary>
        public ObservableCollection<Deposito> GetDepositi()
        {
            var lista = new ObservableCollection<Deposito>();
            using (var dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                var query = from d in dbContext.deposito
                            from a in dbContext.aziendeattivita.Where(x => x.Id == d.IdAziendeAttivita).DefaultIfEmpty()
                            where d.IdAziende == InfoGlobali.IdAziendaCorrente
                            orderby d.Descrizione
                            select new Deposito { Id = d.Id, Codice = d.Codice, Descrizione = d.Descrizione, Attivita = a == null ? null : (byte?)a.Codice };
                foreach (var d in query.ToList()) lista.Add(d);
            }
            return lista;
        }

        /// <summary>
        /// The current company's notes of the document type and supplier given, within the dates
        /// where they are given, whose invoice is not yet marked as received; in ascending Id order,
        /// which the navigation between the selected notes follows.
        /// </summary>
        public ObservableCollection<ListaMovimentimagazzino> GetListaMovimentiMagazzino(DateTime? dalladata, DateTime? alladata, int? iddocumentomagazzino, int? idclifor)
        {
            var lista = new ObservableCollection<ListaMovimentimagazzino>();
            using (var dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                var query = from m in dbContext.movimentimagazzino
                            join doc in dbContext.documentimagazzino on m.IdDocumentiMagazzino equals doc.Id
                            from dep in dbContext.deposito.Where(x => x.Id == m.IdDeposito).DefaultIfEmpty()
                            where m.IdAzienda == InfoGlobali.IdAziendaCorrente && m.IdDocumentiMagazzino == iddocumentomagazzino
                                  && m.IdClifor == idclifor && m.swFatturaRicevuta != true
                                  && (dalladata == null || m.DataDocumento >= dalladata)
                                  && (alladata == null || m.DataDocumento <= alladata)
                            orderby m.Id
                            select new ListaMovimentimagazzino
                            {
                                Id = m.Id,
                                DataDocumento = m.DataDocumento,
                                NumeroDocumento = m.NumeroDocumento,
                                TotaleDocumento = m.TotaleDocumento ?? 0,
                                DocumentoMagazzino = doc.Codice,
                                Deposito = dep == null ? null : dep.Codice
                            };
                foreach (var m in query.ToList()) lista.Add(m);
            }
            return lista;
        }

        /// <summary>
        /// Copies the edited line onto the stored row in bridator own context and saves it; returns the
        /// save result.
        /// </summary>
        public bool AggiornaRigo(LibreriaMagazzino.Model.Movimentimagazzinoarticoli itemdarec)
        {
            var sw = true;
            using (var dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // A line Id not found in the database gives a null target for the copy.
                var datarec = dbContext.movimentimagazzinoarticoli.FirstOrDefault(z => z.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, datarec);
                sw = GestioneDB.Salvadati(dbContext);
            }
            return sw;
        }
    }
}
