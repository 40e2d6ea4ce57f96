/*
 * Reads and writes contract pay data: links between levels and pay elements, type "L" pay
 * elements, per-level minimum pay values, provinces, and seniority step settings for levels. Each
 * method opens its own short-lived context in a using block, copies rows into new model objects or
 * changes tracked entities, and writes through GestioneDB.Salvadati before the context is
 * disposed. LeggiMinimi builds Minimo objects whose IdValore later lets CancellaMinimi and
 * AggiornaMinimi find the same valoripaga row again. AggiornaMinimi updates that row or inserts a
 * new one when none matches.
 */
using Contratti.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
namespace Contratti.DataAccess
{
    public partial class ContrattiProvider
    {
        /// <summary>
        /// Mette nella collezione la lista  degli elementi del livello
        /// </summary>
        /// <param name="idlivello"></param>
        /// <returns></returns>
        internal ObservableCollection<LivelliElementi> CaricaLivelliElementi(int idlivello)
        {
            // Filled while the context is open, then copied into a sorted collection at the end.
            ObservableCollection<LivelliElementi> listaelementi = new ObservableCollection<LivelliElementi>();
            using (var db = new LibreriaDBContext())
            {
                var listaelementi2 = db.livellielementi;
                var elementi2 = db.elementiretributivi;
                // Inner join, so a level-element row whose IdElemento matches no pay element is
                // left out of the result.
                var query = listaelementi2.Join(elementi2,
                    livellielementi => livellielementi.IdElemento,
                    elementiretributivi => elementiretributivi.Id,
                    (livellielementi, elementiretributivi) => new
                    { livellielementi, elementiretributivi }).Where(h => h.livellielementi.IdLivello == idlivello);
                // The projection reads only the columns that are needed, and the loop runs while
                // the context is still open.
                foreach (var item in query.Select(x => new
                {
                    x.livellielementi.Id,
                    x.livellielementi.IdLivello,
                    x.livellielementi.IdElemento,
                    x.livellielementi.Progressivo,
                    x.elementiretributivi.Codice
                }))
                {
                    LivelliElementi livelliElementi = new LivelliElementi();
                    livelliElementi.Id = item.Id;
                    livelliElementi.IdLivello = item.IdLivello;
                    livelliElementi.IdElemento = item.IdElemento;
                    livelliElementi.Progressivo = item.Progressivo;
                    livelliElementi.Codice = item.Codice;
                    listaelementi.Add(livelliElementi);
                }
            }
            // Sorts by Progressivo after loading; OrderBy is stable, so rows with equal
            // Progressivo keep their load order.
            ObservableCollection<LivelliElementi> ordinato = new ObservableCollection<LivelliElementi>(listaelementi.OrderBy(o => o.Progressivo));
            return ordinato;
        }


        /// <summary>
        /// Mette nella collezione tutti gli elementi (tipo L)
        /// </summary>
        /// <returns></returns>
        internal List<ElementiRetributivi> CaricaElementiLivelli()
        {
            List<ElementiRetributivi> listael = new List<ElementiRetributivi>();
            using (var db = new LibreriaDBContext())
            {
                // Only elements with Tipo "L" are read, and only Id, Codice and TipoCalcolo are
                // copied; the other properties keep their defaults.
                foreach (var item in db.elementiretributivi.Where(x => x.Tipo == ("L")))
                {
                    listael.Add(new ElementiRetributivi { Id = item.Id, Codice = item.Codice, TipoCalcolo = item.TipoCalcolo });
                }
            }
            // Sorted by Codice, so callers get the elements in code order.
            List<ElementiRetributivi> ordinato = new List<ElementiRetributivi>(listael.OrderBy(x => x.Codice));
            return ordinato;
        }
        /// <summary>
        /// Cancella fisicamente l'elemento dal livello
        /// NB il valore dell'elemento nella tabella valoripaga viene messo a zero da un trigger (vedi la struttura del DB)
        /// </summary>
        /// <param name="idlivello"></param>
        /// <param name="ElementoId"></param>
        /// <param name="ElementoProgressivo"></param>
        /// <returns></returns>
        internal void CancellaElementoLivello(int idlivello, int ElementoId,byte ElementoProgressivo)
        {
            using (var db = new LibreriaDBContext())
            {
                // The row is matched on level and element only; if several rows match, only the
                // first one is removed.
                var query = db.livellielementi.FirstOrDefault(x => x.IdLivello == idlivello && x.IdElemento == ElementoId);
                if (query != null) db.Remove(query);
                // Called even when no row was found, in which case there is nothing to write.
                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Mette la lista dei minimi di livello nella collezione Minimi
        /// </summary>
        /// <param name="idcontratto"></param>
        /// <returns></returns>
        public ObservableCollection<Minimi> LeggiMinimi(int idcontratto)
        {
            // Replaces the listaminimi field on each call, so the instance keeps the last result
            // that was read.
            listaminimi = new ObservableCollection<Minimi>();

            using (var db = new LibreriaDBContext())
            {
                // ToList loads the levels and their nested projections while the context is open.
                // The valoripaga filter keeps only the values for both this element and this
                // level, so values that the same element has on other levels are left out.
                var queryliv = (from livelli in db.livelli
                                where livelli.IdContratto == idcontratto
                            select new
                            {
                                livelli.Id,
                                livelli.Codice,
                                livelli.Descrizione,
                                livelli.Ordine,
                                livellielementi = livelli.livellielementi.Select(x => new {
                                    x.IdElemento,
                                    valoripaga = x.elementiretributivi.valoripaga.Where(vp => vp.IdElemento == x.IdElemento && vp.IdLivello == livelli.Id )
                                })
                            }).ToList();

                // Builds one Minimi per level. ListaElementi receives every linked element,
                // including those without values, while ListaMinimi receives every matching value
                // row. An element can therefore add several Minimo entries, for example one per
                // Decorrenza, province or company.
                foreach (var item in queryliv)
                {
                    Minimi m = new Minimi();
                    m.IdLivello = item.Id;
                    m.CodiceLivello = item.Codice;
                    m.Descrizione = item.Descrizione;
                    m.Ordine = item.Ordine;
                    m.ListaMinimi = new ObservableCollection<Minimo>();
                    m.ListaElementi = new List<int>();
                    foreach (var elemento in item.livellielementi)
                    {
                        m.ListaElementi.Add(elemento.IdElemento);
                        foreach (var valore in elemento.valoripaga)
                        {
                            Minimo minimo = new Minimo();
                            minimo.IdElemento = valore.IdElemento;
                            minimo.IdValore = valore.Id;
                            minimo.Decorrenza = valore.Decorrenza;
                            minimo.Valore = valore.Valore;
                            minimo.IdProvincia = valore.IdProvincia;
                            minimo.IdAzienda = valore.IdAzienda;
                            // IdLivello is taken from the level being read rather than from the
                            // value row.
                            minimo.IdLivello = item.Id;
                            m.ListaMinimi.Add(minimo);
                        }
                    }
                    listaminimi.Add(m);
                }
            }
            return listaminimi;
        }
        /// <summary>
        /// Mette nella collezione tutte le province con esclusione eventuale dell'organo di vigilanza
        /// </summary>
        /// <param name="vuoto"></param>
        /// <returns></returns>
        internal ObservableCollection<Province> CaricaProvince(bool vuoto)
        {
            ObservableCollection<Province> listap = new ObservableCollection<Province>();
            // When vuoto is true, an empty Province is added as a placeholder. It goes through the
            // same sort as the other entries, so where it ends up depends on its default
            // Descrizione.
            if(vuoto) listap.Add(new Province());
                // Provinces come from LibreriaFilesContext, not from LibreriaDBContext, which the
                // other methods use.
                using (var db = new LibreriaFilesContext())
            {
                foreach (var item in db.province)
                {
                    Province p = new Province();
                    p.Id = item.Id;
                    p.Descrizione = item.Descrizione;
                    p.CodiceAuto = item.CodiceAuto;
                    listap.Add(p);
                }
            }
            ObservableCollection<Province> ordinato = new ObservableCollection<Province>(listap.OrderBy(o => o.Descrizione));
            return ordinato;
        }

        /// <summary>
        /// Cancella l'importo dalla tabella valoripaga
        /// </summary>
        /// <param name="minimo"></param>
        /// <returns></returns>
        internal void CancellaMinimi(Minimo minimo)
        {
            using (var db = new LibreriaDBContext())
            {
                // Looked up by IdValore; when no row matches, nothing is removed and nothing is
                // saved.
                var query = db.valoripaga.FirstOrDefault(x => x.Id == minimo.IdValore);
                if(query != null)
                {
                    db.Remove(query);
                    GestioneDB.Salvadati(db);
                }
            }
        }
        /// <summary>
        /// Aggiorna il campo valore della tabella valoripaga
        /// </summary>
        /// <param name="minimo"></param>
        public void AggiornaMinimi(Minimo minimo)
        {
            // Passes a null contract id, so a row inserted through this overload gets a null
            // IdContratto.
            AggiornaMinimi(minimo, null);
        }

        /// <summary>
        /// Updates or inserts. If no valoripaga row has Id equal to minimo.IdValore, a new row is
        /// built from the minimo keys and idcontratto. If a row exists, only its Valore changes,
        /// and the other minimo fields and idcontratto are ignored.
        /// </summary>
        public void AggiornaMinimi(Minimo minimo, int? idcontratto )
        {
            using (var db = new LibreriaDBContext())
            {
                var query = db.valoripaga.FirstOrDefault(x => x.Id == minimo.IdValore);
                if (query == null)
                {
                    query = new valoripaga();
                    query.IdContratto = idcontratto;
                    query.IdLivello  = minimo.IdLivello;
                    query.IdProvincia = minimo.IdProvincia;
                    query.IdAzienda = minimo.IdAzienda;
                    query.Decorrenza = minimo.Decorrenza;
                    query.IdElemento = minimo.IdElemento;
                    db.valoripaga.Add(query);
                }

                // Applies to both the new row and the existing row, so a single save covers both
                // cases.
                query.Valore = minimo.Valore;
                GestioneDB.Salvadati(db);
            }
        }
        /// <summary>
        /// Aggiorna la tabella livelli
        /// </summary>
        /// <param name="listalivelli"></param>
        internal void AggiornaScatti(ObservableCollection<Contratti.Model.Livelli> listalivelli)
        {
            using (var db = new LibreriaDBContext())
            {
                foreach (var item in listalivelli)
                {
                    // One lookup per level; a level whose Id is not found is skipped without
                    // error.
                    var query = db.livelli.FirstOrDefault(x => x.Id == item.Id);
                    if (query != null)
                    {
                        // Only the three step fields are copied; the other columns of the level
                        // stay as they are.
                        query.ImportoScatto = item.ImportoScatto;
                        query.MaxScatti = item.MaxScatti;
                        query.IntervalloScatti = item.IntervalloScatti;
                    }
                }
                // One save after the loop writes all the changed levels together.
                GestioneDB.Salvadati(db);
            }
        }

    }
}
