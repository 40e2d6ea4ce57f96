/*
 * Reads and writes the workstation's settings record and loads the warehouse and document lists
 * that the settings screen offers as choices. Each method opens its own short-lived context,
 * queries it, copies the needed columns into the plain classes of DatiTerminale.Model and disposes
 * the context before returning, so callers never hold tracked entities. The read and the update of
 * the settings record both locate it by the same license number and terminal Id, with the license
 * replaced by 9999 when debug mode is on.
 */
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace DatiTerminale.DataAccess
{
    public class DatiTerminaleProvider
    {
        /// <summary>
        /// Returns a detached copy of the settings row whose license matches and whose Id equals
        /// the global terminal name ignoring case, or null when no such row exists; the view model
        /// treats null as the signal to give up on the page.
        /// </summary>
        public DatiTerminale.Model.Accessi GetAccessiCorrente()
        {
            int LicenzaUso = Convert.ToInt32(Libreria.InfoGlobali.LicenzaUso);
            if (Libreria.InfoGlobali.ModalitaDebug)
                LicenzaUso = 9999;
            using (Libreria.DataContext.LibreriaSystemContext sy = new Libreria.DataContext.LibreriaSystemContext())
            {
                // Both sides are upper-cased, so for example a stored Id "cassa1" matches the
                // terminal name "CASSA1"; FirstOrDefault takes a single row even if several match.
                Libreria.Model.accessi t = sy.accessi.Where(c => c.LicenzaUso == LicenzaUso && c.Id.ToUpper() == Libreria.InfoGlobali.NomeTerminale.ToUpper()).FirstOrDefault();
                if (t != null)
                {
                    DatiTerminale.Model.Accessi terminale = new DatiTerminale.Model.Accessi();
                    terminale.Id = t.Id;
                    terminale.PercorsoCopie = t.PercorsoCopie;
                    terminale.IdDepositoPredefinito = t.IdDepositoPredefinito;
                    terminale.NomeScanner = t.NomeScanner;
                    terminale.DocumentoVenditaBanco = t.DocumentoVenditaBanco;
                    terminale.DocumentoVenditaBancoFt = t.DocumentoVenditaBancoFt;
                    terminale.swTastiera = t.swTastiera;
                    return terminale;
                }
                else  //errore #1: terminale non trovato
                    return null;
            }
        }
        /// <summary>
        /// Writes the editable fields of the given copy back to its row, found by license and exact
        /// Id; when no row matches, nothing is saved and no error is raised. The Id itself is never
        /// changed.
        /// </summary>
        public void AggiornaAccessi(DatiTerminale.Model.Accessi terminale)
        {
            int LicenzaUso = Convert.ToInt32(Libreria.InfoGlobali.LicenzaUso);
            if (Libreria.InfoGlobali.ModalitaDebug)
                LicenzaUso = 9999;
            using (Libreria.DataContext.LibreriaSystemContext sy = new Libreria.DataContext.LibreriaSystemContext())
            {
                Libreria.Model.accessi t = sy.accessi.Where(c => c.LicenzaUso == LicenzaUso && c.Id == terminale.Id).FirstOrDefault();
                if (t != null)
                {
                    t.LicenzaUso = LicenzaUso;
                    t.PercorsoCopie = terminale.PercorsoCopie;
                    t.IdDepositoPredefinito = terminale.IdDepositoPredefinito;
                    t.NomeScanner = terminale.NomeScanner;
                    t.DocumentoVenditaBanco = terminale.DocumentoVenditaBanco;
                    t.DocumentoVenditaBancoFt = terminale.DocumentoVenditaBancoFt;
                    t.swTastiera = terminale.swTastiera;
                    // Only the entity loaded above was modified, so SaveChanges writes that one
                    // row.
                    sy.SaveChanges();
                }
            }
        }
        /// <summary>
        /// Lists the warehouses of the current company, each reduced to Id, code and description,
        /// ordered by description; no match gives an empty collection.
        /// </summary>
        public ObservableCollection<DatiTerminale.Model.Deposito> GetDepositi()
        {
            ObservableCollection<DatiTerminale.Model.Deposito> listaDepositi = new ObservableCollection<DatiTerminale.Model.Deposito>();
            listaDepositi.Clear();
            DatiTerminale.Model.Deposito deposito = new DatiTerminale.Model.Deposito();
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only warehouses whose related company has the current company Id are kept.
                var vdep = db.deposito
                    .Include("aziende")
                    .Where(x => x.aziende.Id == Libreria.InfoGlobali.IdAziendaCorrente);

                foreach (Libreria.Model.deposito deposito1 in vdep)
                {
                    deposito = new DatiTerminale.Model.Deposito();
                    // The stored Id is cast to int, the only form the model keeps.
                    deposito.Id = (int)deposito1.Id;
                    deposito.Codice = deposito1.Codice;
                    deposito.Descrizione = deposito1.Descrizione;
                    listaDepositi.Add(deposito);
                }
            }
            // Sorting happens in memory after the context is disposed, and the result is a new
            // collection, so the unsorted list is discarded.
            ObservableCollection<DatiTerminale.Model.Deposito> nuovaLista = new ObservableCollection<DatiTerminale.Model.Deposito>(listaDepositi.OrderBy(o => o.Descrizione));
            return nuovaLista;
        }

        /// <summary>
        /// Follows the same pattern as GetDepositi for warehouse documents, keeping only those with
        /// TipoRichiesta "C" and TipoDocumento DDT, CO, FT or NC.
        /// </summary>
        internal ObservableCollection<DatiTerminale.Model.Documentimagazzino> GetDocumentiMagazzino()
        {
            ObservableCollection<DatiTerminale.Model.Documentimagazzino> listaDocumento = new ObservableCollection<DatiTerminale.Model.Documentimagazzino>();
            listaDocumento.Clear();
            DatiTerminale.Model.Documentimagazzino documento = new DatiTerminale.Model.Documentimagazzino();
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                var vdoca = db.documentimagazzino.Where(x => x.TipoRichiesta == "C" && (x.TipoDocumento == "DDT" || x.TipoDocumento == "CO" || x.TipoDocumento == "FT" || x.TipoDocumento == "NC"));
                foreach (Libreria.Model.documentimagazzino documento1 in vdoca)
                {
                    documento = new DatiTerminale.Model.Documentimagazzino();
                    documento.Id = (int)documento1.Id;
                    documento.Codice = documento1.Codice;
                    documento.Descrizione = documento1.Descrizione;
                    documento.TipoRichiesta = documento1.TipoRichiesta;
                    documento.TipoDocumento = documento1.TipoDocumento;
                    listaDocumento.Add(documento);
                }
            }
            ObservableCollection<DatiTerminale.Model.Documentimagazzino> nuovaLista = new ObservableCollection<DatiTerminale.Model.Documentimagazzino>(listaDocumento.OrderBy(o => o.Descrizione));
            return nuovaLista;
        }
    }
}
