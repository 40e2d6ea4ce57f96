/*
 * Reads and writes a contract's apprenticeship data, opening a new LibreriaDBContext for each call
 * and disposing it before returning. Loading projects the rows into a nested anonymous shape in
 * one query, then copies them into observable model objects. Along the way it folds up to three
 * ordered value rows into the numbered fields of each seniority step. Saving looks the record up
 * by id, inserts a new entity when none matches, and writes the resulting id back into the
 * caller's object. Neither method keeps state between calls.
 */
using Contratti.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace Contratti.DataAccess
{
    public partial class ContrattiProvider
    {
        /// <summary>
        /// Builds the full tree for one contract: each apprenticeship with bridator start dates, each
        /// start date with bridator seniority steps, each step with up to three pay values. An id with
        /// no rows gives an empty collection, never null.
        /// </summary>
        public ObservableCollection<Apprendistato> CaricaApprendistato(int idcontratto)
        {
            // Though declared nullable, the list is created here and never reassigned, so it is
            // never null when it is read at the end.
            ObservableCollection<Apprendistato>? lista = new ObservableCollection<Apprendistato>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The projection names only the columns the copy loops below read. Value rows are
                // taken whole because every field the switch needs comes from them.
                var query = from apprendistato in db.apprendistato
                            where apprendistato.IdContratto == idcontratto
                            select new
                            {
                                apprendistato.Id,
                                apprendistato.IdContratto,
                                apprendistato.Descrizione,
                                apprendistatodecorrenze = from apprendistatodecorrenze in apprendistato.apprendistatodecorrenze
                                                          select new
                                                          {
                                                              apprendistatodecorrenze.Id,
                                                              apprendistatodecorrenze.IdApprendistato,
                                                              apprendistatodecorrenze.Decorrenza,
                                                              apprendistatodecorrenze.Durata,
                                                              apprendistatodecorrenze.IdLivello,
                                                              apprendistatoanzianita = from apprendistatoanzianita in apprendistatodecorrenze.apprendistatoanzianita
                                                                                       select new
                                                                                       {
                                                                                           apprendistatoanzianita.Id,
                                                                                           apprendistatoanzianita.MeseAnzianita,
                                                                                           apprendistatoanzianita.PercentualeRol,
                                                                                           apprendistatoanzianita.apprendistatovalori
                                                                                       }
                                                          }
                            };
                // ToList runs the query while the context is still open. The nested ToList calls
                // then walk the projected child sequences of each fetched row.
                foreach (var item in query.ToList())
                {
                    Apprendistato apprendistato = new Apprendistato();
                    apprendistato.Id = item.Id;
                    apprendistato.IdContratto = item.IdContratto;
                    apprendistato.Descrizione = item.Descrizione;
                    // Each parent gets a fresh empty collection before its children are added, so
                    // an apprenticeship with no start dates ends up with an empty list rather than
                    // null.
                    apprendistato.ListaDecorrenze = new ObservableCollection<ApprendistatoDecorrenze>();
                    foreach (var decorrenze in item.apprendistatodecorrenze.ToList())
                    {
                        ApprendistatoDecorrenze apprendistatodecorrenze = new ApprendistatoDecorrenze();
                        apprendistatodecorrenze.Id = decorrenze.Id;
                        apprendistatodecorrenze.IdApprendistato = decorrenze.IdApprendistato;
                        apprendistatodecorrenze.Decorrenza = decorrenze.Decorrenza;
                        apprendistatodecorrenze.Durata = decorrenze.Durata;
                        apprendistatodecorrenze.IdLivello = decorrenze.IdLivello;
                        apprendistatodecorrenze.ListaAnzianita = new ObservableCollection<ApprendistatoAnzianita>();
                        foreach (var anzianita in decorrenze.apprendistatoanzianita.ToList())
                        {
                            ApprendistatoAnzianita appanzianita = new ApprendistatoAnzianita();
                            appanzianita.Id = anzianita.Id;
                            // The parent key comes from the enclosing start date's Id because the
                            // projection does not select the step's own foreign key. This gives
                            // the same value as long as the navigation links them.
                            appanzianita.IdApprendistatoDecorrenze = decorrenze.Id;
                            appanzianita.MeseAnzianita = anzianita.MeseAnzianita;
                            appanzianita.PercentualeRol = anzianita.PercentualeRol;

                            foreach (var valori in anzianita.apprendistatovalori.ToList())
                            {
                                // Ordine picks which numbered slot a value row fills, so Ordine 2
                                // goes to IdElemento2, IdLivello2, Tipo2 and Valore2. Rows with
                                // any other Ordine are ignored. When two rows share an Ordine, the
                                // one read later overwrites the earlier one.
                                switch (valori.Ordine)
                                {
                                    case 1:
                                        // Only an id that has a value is assigned, so a null id
                                        // leaves the slot at the default of the freshly created
                                        // object.
                                        if (valori.IdElemento.HasValue)
                                            appanzianita.IdElemento1 = valori.IdElemento;
                                        if (valori.IdLivello.HasValue)
                                            appanzianita.IdLivello1 = valori.IdLivello;
                                        // Tipo and Valore are assigned unconditionally, unlike the
                                        // two optional ids above.
                                        appanzianita.Tipo1 = valori.Tipo;
                                        appanzianita.Valore1 = valori.Valore;
                                        break;
                                    case 2:
                                        if (valori.IdElemento.HasValue)
                                            appanzianita.IdElemento2 = valori.IdElemento;
                                        if (valori.IdLivello.HasValue)
                                            appanzianita.IdLivello2 = valori.IdLivello;
                                        appanzianita.Tipo2 = valori.Tipo;
                                        appanzianita.Valore2 = valori.Valore;
                                        break;
                                    case 3:
                                        if (valori.IdElemento.HasValue)
                                            appanzianita.IdElemento3 = valori.IdElemento;
                                        if (valori.IdLivello.HasValue)
                                            appanzianita.IdLivello3 = valori.IdLivello;
                                        appanzianita.Tipo3 = valori.Tipo;
                                        appanzianita.Valore3 = valori.Valore;
                                        break;
                                }
                            }
                            apprendistatodecorrenze.ListaAnzianita.Add(appanzianita);
                        }
                        apprendistato.ListaDecorrenze.Add(apprendistatodecorrenze);
                    }
                    lista.Add(apprendistato);
                }
            }
            // Sorting happens in memory after the context is disposed and applies only to the top
            // level. Start dates and steps keep the order in which the query returned them. For
            // example, descriptions "B", "A" come back as "A", "B".
            var ordinato = new ObservableCollection<Apprendistato>(lista.OrderBy(o => o.Descrizione));
            return ordinato;
        }

        /// <summary>
        /// Inserts or updates one apprenticeship row, matched on Id, and returns the result
        /// reported by GestioneDB.Salvadati for the same context.
        /// </summary>
        public bool AggiornaApprendistato(Apprendistato itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // An Id with no matching row, such as 0 on an object that was never saved, falls
                // into the insert branch below.
                apprendistato? itemrec = db.apprendistato.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (itemrec == null)
                {
                    itemrec = new apprendistato();
                    // The entity is attached before bridator properties are copied, so the context
                    // tracks it as Added and the copied values go into the insert.
                    db.apprendistato.Add(itemrec);
                }

                // Both the new and the existing entity pass through the same property copy, so an
                // insert and an update send the same set of values.
                GestioneDB.CopiaProprieta(itemdarec, itemrec);
                db.SaveChanges();
                // SaveChanges runs first, and the value returned is the one from Salvadati rather
                // than a count of changed rows.
                bool ritorno = GestioneDB.Salvadati(db);
                // Writing the id back after saving lets the caller's object carry the key of the
                // row it was stored in, including one that was just inserted.
                itemdarec.Id = itemrec.Id;

                return ritorno;
            }
        }
    }
}
