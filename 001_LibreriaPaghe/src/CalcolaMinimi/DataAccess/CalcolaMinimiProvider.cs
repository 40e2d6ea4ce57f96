/*
 * Loads the pay elements that the payroll minimums calculation needs, for contracts, levels,
 * apprenticeships and collaborators, and maps each database value to a Model.ElementiRetributivi.
 * GetVariante is the broadest path: it reads one employment variant, sets the pay type and
 * divisors, fills elements either from an apprenticeship band or from the level through
 * GetElementiLivello, and then appends the variant's own values through nuovoelemento.
 * GetElementiContratto, GetElementiContrattuali and GetElementiCollaboratore build their lists
 * through nuovoelemento or the same field mapping. CalcolaIncrementoLivello compares a level's
 * values at a month start with the latest earlier ones. Every method opens and disposes its own
 * LibreriaDBContext, so no state is shared between calls and they can run in any order.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaPaghe.CalcolaMinimi.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace LibreriaPaghe.CalcolaMinimi.DataAccess
{
    /// <summary>
    /// Holds no fields; each method works on its own short-lived context, and the entities it reads
    /// are not shared with later calls.
    /// </summary>
    public class CalcolaMinimiProvider
    {
        /// <summary>
        /// Joins levels to their contract through IdContratto and returns the contract of level Id,
        /// or null when no level has that Id.
        /// </summary>
        internal contratti GetContrattoByLivello(int Id)
        {
            using (LibreriaDBContext SOLTARIX = new LibreriaDBContext())
            {
                return (from livelli in SOLTARIX.livelli
                        join contratti in SOLTARIX.contratti on livelli.IdContratto equals contratti.Id
                        where livelli.Id == Id
                        select
                            contratti).FirstOrDefault();
            }
        }
        /// <summary>
        /// Collects a level's elements at a date from up to three sources: values tied to a
        /// province (only when idprovincia is given), values tied to a company (only when
        /// idaziendaminimi is given), and values of the level's ordinary elements. Results are
        /// appended in that order. When both ids are given, both branches run independently and
        /// both add their values.
        /// </summary>
        internal ObservableCollection<LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi> GetElementiContratto(int idlivello, contratti contratto, DateTime datadecorrenza, int? idprovincia, int? idaziendaminimi)
        {
            ObservableCollection<LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi> elementi = new ObservableCollection<Model.ElementiRetributivi>();
            using (LibreriaDBContext SOLTARIX = new LibreriaDBContext())
            {


                ObservableCollection<valoripaga> lista_valoripaga;
                ObservableCollection<elementiretributivi> lista_elementirettributivi;

                DateTime decorrenza;
                if (idprovincia != null)
                {
                    // Picks the most recent decorrenza on or before datadecorrenza among the
                    // province's values: with values in January and July and a date in May,
                    // January is chosen. With no rows, FirstOrDefault yields DateTime.MinValue, so
                    // the query below matches only values carrying that date.
                    decorrenza = (from m in SOLTARIX.valoripaga
                                  where m.IdLivello == idlivello && m.Decorrenza <= datadecorrenza && m.IdProvincia == idprovincia
                                  select m.Decorrenza).Distinct().OrderByDescending(x => x).FirstOrDefault();
                    // The Include loads each value's element so nuovoelemento can read its flags,
                    // and the join keeps only values whose element exists. All values sharing the
                    // chosen decorrenza are added, one per row.
                    foreach (valoripaga item in SOLTARIX.valoripaga.Include("elementiretributivi").Join(SOLTARIX.elementiretributivi, valoripaga => valoripaga.IdElemento, elementiretributivi => elementiretributivi.Id, (valoripaga, elementiretributivi) => new { valoripaga, elementiretributivi })
                    .Where(h => h.valoripaga.IdLivello == idlivello && h.valoripaga.Decorrenza == decorrenza && h.valoripaga.IdProvincia == idprovincia).Select(h => h.valoripaga).ToList())
                    {
                        elementi.Add(nuovoelemento(item));
                    }
                }
                if (idaziendaminimi != null)
                {
                    // Same choice of the latest decorrenza as the province branch, keyed on
                    // IdAzienda instead of IdProvincia.
                    decorrenza = (from m in SOLTARIX.valoripaga
                                  where m.IdLivello == idlivello && m.Decorrenza <= datadecorrenza && m.IdAzienda == idaziendaminimi
                                  select m.Decorrenza).Distinct().OrderByDescending(x => x).FirstOrDefault();
                    foreach (valoripaga item in (from valoripaga in SOLTARIX.valoripaga
                                                 join elementiretributivi in SOLTARIX.elementiretributivi on valoripaga.IdElemento equals elementiretributivi.Id
                                                 where valoripaga.IdLivello == idlivello && valoripaga.Decorrenza == decorrenza && valoripaga.IdAzienda == idaziendaminimi
                                                 select
                                                    valoripaga).ToList())
                    {
                        elementi.Add(nuovoelemento(item));
                    }
                }
                // Takes every non-provincial value of the level dated on or before the date,
                // across all dates, for the lookup below.
                lista_valoripaga = new ObservableCollection<valoripaga>(SOLTARIX.valoripaga.Where(x => x.IdLivello == idlivello && x.IdProvincia == null && x.Decorrenza <= datadecorrenza).ToList());
                // Keeps the level's elements that are neither provincial nor company elements; a
                // null swAziendale counts as not a company element.
                lista_elementirettributivi = new ObservableCollection<elementiretributivi>(SOLTARIX.livellielementi.Where(x => x.IdLivello == idlivello && x.elementiretributivi.swProvinciale == false && (x.elementiretributivi.swAziendale == null || x.elementiretributivi.swAziendale == false)).Select(
                   x => x.elementiretributivi).ToList());
                foreach (elementiretributivi er in lista_elementirettributivi)
                {
                    // Adds the last matching value in lista_valoripaga's order for each element.
                    // Elements with no value up to the date are skipped.
                    if (lista_valoripaga.Where(z => z.IdElemento == er.Id).LastOrDefault() != null)
                        elementi.Add(nuovoelemento(lista_valoripaga.Where(z => z.IdElemento == er.Id).LastOrDefault()));
                }

            }

            return elementi;
        }
        /// <summary>
        /// Appends to the caller's collection the elements of one level, in Progressivo order,
        /// scaled by percentuale, where 0 means the full value. The order matters because computed
        /// elements read values already present in elementi.
        /// </summary>
        private void GetElementiLivello(ObservableCollection<LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi> elementi, int idlivello, DateTime datadecorrenza, int? idprovincia, int? idaziendaminimi, decimal percentuale)
        {
            using (LibreriaDBContext SOLTARIX = new LibreriaDBContext())
            {
                // One query brings the level's contract id, its linked elements with their
                // entities, and all its pay values. Everything after it filters these in memory,
                // except the formula rows.
                var livello = SOLTARIX.livelli.Where(livelli => livelli.Id == idlivello).Select(livelli => new
                {
                    livelli.IdContratto,
                    livellielementi = livelli.livellielementi.Select(livelliementi => new
                    {
                        livelliementi.Progressivo,
                        livelliementi.IdElemento,
                        livelliementi.elementiretributivi
                    }),
                    livelli.valoripaga
                }).FirstOrDefault();
                // Progressivo order lets a computed element find the elements it refers to among
                // those added earlier in this loop, or among those the caller put in elementi
                // beforehand.
                foreach (var item in livello.livellielementi.OrderBy(z => z.Progressivo))
                {
                    ObservableCollection<valoripaga> key = null;
                    // The provincial flag is tested first, so an element flagged both provincial
                    // and company uses the province key. Only elements with TipoCalcolo "C" are
                    // computed from a formula; all others take a stored value.
                    if (item.elementiretributivi.swProvinciale)
                        key = new ObservableCollection<valoripaga>(livello.valoripaga.Where(x => x.IdElemento == item.IdElemento && x.IdProvincia == idprovincia && x.Decorrenza <= datadecorrenza));
                    else if (item.elementiretributivi.swAziendale == true)
                        key = new ObservableCollection<valoripaga>(livello.valoripaga.Where(x => x.IdElemento == item.IdElemento && x.IdAzienda == idaziendaminimi && x.Decorrenza <= datadecorrenza));
                    else if (item.elementiretributivi.TipoCalcolo != "C")
                        key = new ObservableCollection<valoripaga>(livello.valoripaga.Where(x => x.IdElemento == item.IdElemento && x.Decorrenza <= datadecorrenza));
                    else
                    {
                        // risultato stays null until the first formula row sets it. operazione
                        // holds the operator waiting to be applied to the next row's operand.
                        decimal valore = default;
                        decimal? risultato = null;
                        string operazione = "";
                        // Formula rows of this contract and element run in Progressivo order and
                        // are evaluated strictly left to right, with no operator precedence.
                        foreach (elementicalcolo record in SOLTARIX.elementicalcolo.Where(z => z.IdContratto == livello.IdContratto && z.IdElemento == item.elementiretributivi.Id).OrderBy(z => z.Progressivo))
                        {
                            // A "C" row carries a constant. Any other row's Valore is an
                            // IndiceCalcolo, and the operand is the Valore of the first element in
                            // elementi with that index.
                            if (record.TipoValore == "C")
                                valore = record.Valore;
                            else
                                valore = elementi.FirstOrDefault(z => (decimal)z.IndiceCalcolo == record.Valore).Valore;
                            // The first row only seeds risultato. Example with rows (C 10, "+"),
                            // (C 5, "X"), (C 2, "="): risultato becomes 10, then 15, then 30, and
                            // the loop stops at "=". This gives (10+5)*2, not 10+5*2.
                            if (operazione != "")
                            {
                                // An operator not listed here leaves risultato unchanged.
                                switch (operazione)
                                {
                                    case "+":
                                        risultato += valore;
                                        break;
                                    case "-":
                                        risultato -= valore;
                                        break;
                                    case "X":
                                        risultato *= valore;
                                        break;
                                    case ":":
                                        // A zero operand here throws DivideByZeroException, as
                                        // decimal division does.
                                        risultato /= valore;
                                        break;
                                }
                            }
                            else
                                risultato = valore;
                            operazione = record.Operazione;
                            // "=" ends the formula, and any rows after it are ignored.
                            if (operazione == "=")
                                break;
                        }
                        // When FunzioniNumeriche.IsNullOrZero rejects risultato, nothing is added
                        // and key stays null, so the element is dropped.
                        if (!FunzioniNumeriche.IsNullOrZero(risultato))
                        {
                            // Scales by percentuale/100 and rounds to two decimals with
                            // Math.Round's default to-even rule. For example, risultato 1500 with
                            // percentuale 70 gives 1050.00. Null flags and a null IndiceCalcolo
                            // become false and 0.
                            elementi.Add(new ElementiRetributivi() { Id = item.elementiretributivi.Id, swEsclusioneRiprPT = item.elementiretributivi.swEsclusioneRiprPT, TipoCalcolo = item.elementiretributivi.TipoCalcolo, Valore = risultato != null ? Math.Round(risultato.Value * (percentuale == (decimal)0 ? 1 : percentuale / 100), 2) : 0, swEsclusioneRetribuzione = item.elementiretributivi.swEsclusioneRetribuzione, IndiceCalcolo = item.elementiretributivi.IndiceCalcolo ?? 0, swAssorbibile = item.elementiretributivi.swAssorbibile != null && item.elementiretributivi.swAssorbibile != false ? true : false, swAssoggettamentoSindacato = item.elementiretributivi.swAssoggettamentoSindacato != null && item.elementiretributivi.swAssoggettamentoSindacato != false ? true : false });
                            // An empty key makes the block below add nothing, so the computed
                            // element is added only once.
                            key = new ObservableCollection<valoripaga>();
                        }
                    }
                    if (key != null)
                    {
                        if (key.Count() != 0)
                        {
                            // Sorting by Decorrenza and taking the last row gives the latest value
                            // on or before the date. For example, 1234.56 at percentuale 80 gives
                            // 987.648, stored as 987.65.
                            valoripaga o = key.OrderBy(x => x.Decorrenza).Last();
                            elementi.Add(new ElementiRetributivi()
                            {
                                Id = item.elementiretributivi.Id,
                                swEsclusioneRiprPT = item.elementiretributivi.swEsclusioneRiprPT,
                                TipoCalcolo = item.elementiretributivi.TipoCalcolo,
                                Valore = Math.Round(o.Valore * (percentuale == (decimal)0 ? 1 : percentuale / 100), 2),
                                swEsclusioneRetribuzione = item.elementiretributivi.swEsclusioneRetribuzione,
                                IndiceCalcolo = item.elementiretributivi.IndiceCalcolo ?? 0,
                                swAssorbibile = item.elementiretributivi.swAssorbibile != null && item.elementiretributivi.swAssorbibile != false ? true : false,
                                swAssoggettamentoSindacato = item.elementiretributivi.swAssoggettamentoSindacato != null && item.elementiretributivi.swAssoggettamentoSindacato != false ? true : false
                            });
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Sums, over every element of the level, the rise from the latest value before
        /// datainiziomese to the value dated exactly datainiziomese. An element contributes only
        /// when both values exist, so an element with no value exactly at the month start adds
        /// nothing. Example: a national element at 1000 before and 1030 at the month start adds 30.
        /// </summary>
        internal decimal CalcolaIncrementoLivello(int? idLivello, DateTime datainiziomese, int idelemento, int idrapporto, int? idprovincia)
        {
            decimal incremento = default;
            using (LibreriaDBContext SOLTARIX = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when no employment has idrapporto. Its
                // IdAzienda is the company key for company elements.
                rapportilavoro rapporto = SOLTARIX.rapportilavoro.Where(Trl => Trl.Id == idrapporto).First();
                int idaziendaminimi = rapporto.IdAzienda;
                // Each element's values are limited to this level. Only Decorrenza, province,
                // company and amount are projected for the comparisons below.
                var livello = SOLTARIX.livelli.Where(Tliv => Tliv.Id == idLivello).Select(livelli => new
                {
                    livello = livelli,
                    Elementi = livelli.livellielementi.Select(Tle => new
                    {
                        Elemento = Tle.elementiretributivi,
                        Valori = Tle.elementiretributivi.valoripaga.Where(Tvp => Tvp.IdLivello == idLivello).Select(Tvp => new
                        {
                            Decorrenza = Tvp.Decorrenza,
                            IdProvincia = Tvp.IdProvincia,
                            IdAzienda = Tvp.IdAzienda,
                            Valore = Tvp.Valore
                        })
                    })
                }).ToList();
                foreach (var livelli in livello)
                {
                    foreach (var livelliElementi in livelli.Elementi)
                    {
                        if (livelliElementi.Elemento.swProvinciale)
                        {
                            // A provincial element compares only values of idprovincia. The
                            // previous value is the latest one strictly before the month start.
                            var elementoProvinciale = livelliElementi.Valori.FirstOrDefault(x => x.Decorrenza == datainiziomese && x.IdProvincia == idprovincia);
                            if (elementoProvinciale != null)
                            {
                                var elementoProvincialeComparazione = (from x in livelliElementi.Valori where x.Decorrenza < datainiziomese && x.IdProvincia == idprovincia orderby x.Decorrenza descending select x).FirstOrDefault();
                                if (elementoProvincialeComparazione != null)
                                {
                                    incremento += elementoProvinciale.Valore - elementoProvincialeComparazione.Valore;
                                }
                            }
                        }
                        else if (livelliElementi.Elemento.swAziendale == true)
                        {
                            // A company element compares only values of the employment's company.
                            var elementoAzienda = livelliElementi.Valori.FirstOrDefault(x => x.Decorrenza == datainiziomese && x.IdAzienda == idaziendaminimi);
                            if (elementoAzienda != null)
                            {
                                var elementoAziendaComparazione = (from x in livelliElementi.Valori where x.Decorrenza < datainiziomese && x.IdAzienda == idaziendaminimi orderby x.Decorrenza descending select x).FirstOrDefault();
                                if (elementoAziendaComparazione != null)
                                {
                                    incremento += elementoAzienda.Valore - elementoAziendaComparazione.Valore;
                                }
                            }
                        }
                        else
                        {
                            // Every other element compares its values at the level whatever their
                            // province or company.
                            var elementoNazionali = livelliElementi.Valori.FirstOrDefault(x => x.Decorrenza == datainiziomese);
                            if (elementoNazionali != null)
                            {
                                var elementoNazionaliComparazione = (from x in livelliElementi.Valori where x.Decorrenza < datainiziomese orderby x.Decorrenza descending select x).FirstOrDefault();
                                if (elementoNazionaliComparazione != null)
                                {
                                    incremento += elementoNazionali.Valore - elementoNazionaliComparazione.Valore;
                                }
                            }
                        }
                    }
                }

                // Reads idelemento's values tied to this employment through its variants. When
                // that element changes value at datainiziomese, the whole incremento is reset to
                // zero, not just that element's share.
                var elementi = SOLTARIX.elementiretributivi.Where(Elementi => Elementi.Id == idelemento).Select(Elementi => new
                {
                    Elemento = Elementi,
                    Valori = Elementi.valoripaga.Where(Tvp => Tvp.rapportilavorovarianti.IdRapportoLavoro == idrapporto).Select(Tvp => new
                    {
                        Decorrenza = Tvp.Decorrenza,
                        Valore = Tvp.Valore
                    })
                }).FirstOrDefault();
                if (elementi != null)
                {
                    var elementoNuovo = elementi.Valori.FirstOrDefault(x => x.Decorrenza == datainiziomese);
                    if (elementoNuovo != null)
                    {
                        var elementoPrecedente = (from x in elementi.Valori where x.Decorrenza < datainiziomese orderby x.Decorrenza descending select x).FirstOrDefault();
                        if (elementoPrecedente != null)
                        {
                            if (elementoNuovo.Valore != elementoPrecedente.Valore)
                                incremento = default;
                        }
                    }
                }
            }
            return incremento;
        }
        /// <summary>
        /// Builds a collaborator activity's elements: first one "Compenso" element with the fee for
        /// the period, then every value stored on the activity whose element has IndiceCalcolo 150
        /// or more.
        /// </summary>
        internal ObservableCollection<LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi> GetElementiCollaboratore(int idattivita)
        {
            ObservableCollection<LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi> elementi = new ObservableCollection<Model.ElementiRetributivi>();
            using (LibreriaDBContext SOLTARIX = new LibreriaDBContext())
            {
                // The join with rapportilavoro keeps only variants that have an employment. The
                // projection then returns the variant alone.
                rapportilavorovarianti rapporto = (from Trlv in SOLTARIX.rapportilavorovarianti
                                                   join Trl in SOLTARIX.rapportilavoro on Trlv.IdRapportoLavoro equals Trl.Id
                                                   where Trlv.Id == idattivita
                                                   select new { TRLV = Trlv, TRL = Trl }).Select(Trlv => Trlv.TRLV).FirstOrDefault();
                // The code is matched case-insensitively through ToUpper. When no such element
                // exists, one is created with fixed settings and saved at once, so SaveChanges
                // gives er.Id its generated key before it is read.
                elementiretributivi er = SOLTARIX.elementiretributivi.Where(x => x.Codice.ToUpper() == "COMPENSO").FirstOrDefault();
                if (er == null)
                {
                    er = new elementiretributivi();
                    er.Codice = "Compenso";
                    er.Tipo = "P";
                    er.TipoCalcolo = "F";
                    er.swEsclusioneRetribuzione = true;
                    er.swEsclusioneRiprPT = true;
                    er.swProvinciale = false;
                    er.IndiceCalcolo = 13;
                    er.swAssorbibile = false;
                    SOLTARIX.elementiretributivi.Add(er);
                    SOLTARIX.SaveChanges();
                }
                LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi item = new LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi();
                item.Id = er.Id;
                item.swEsclusioneRiprPT = er.swEsclusioneRiprPT;
                item.TipoCalcolo = er.TipoCalcolo;
                item.Tipo = er.Tipo;
                // A non-zero stored accrual wins. Otherwise the annual fee is divided by the count
                // for TipoCompensoCollaboratori and rounded to two decimals: 10000 with "M" gives
                // 833.33, with "Q" 3333.33, and any other code keeps the whole 10000.
                if (rapporto.RateoCompensoCollaboratori != null && rapporto.RateoCompensoCollaboratori != 0)
                    item.Valore = rapporto.RateoCompensoCollaboratori.Value;
                else
                {
                    // With no accrual and no annual fee, Valore stays at bridator default.
                    if (rapporto.CompensoAnnualeCollaboratori != null)
                    {
                        switch (rapporto.TipoCompensoCollaboratori)
                        {
                            case "S":
                                item.Valore = Math.Round(rapporto.CompensoAnnualeCollaboratori.Value / 2, 2);
                                break;
                            case "Q":
                                item.Valore = Math.Round(rapporto.CompensoAnnualeCollaboratori.Value / 3, 2);
                                break;
                            case "T":
                                item.Valore = Math.Round(rapporto.CompensoAnnualeCollaboratori.Value / 4, 2);
                                break;
                            case "B":
                                item.Valore = Math.Round(rapporto.CompensoAnnualeCollaboratori.Value / 6, 2);
                                break;
                            case "M":
                                item.Valore = Math.Round(rapporto.CompensoAnnualeCollaboratori.Value / 12, 2);
                                break;
                            default:
                                item.Valore = rapporto.CompensoAnnualeCollaboratori.Value;
                                break;
                        }
                    }
                }
                item.swEsclusioneRetribuzione = er.swEsclusioneRetribuzione;
                item.IndiceCalcolo = er.IndiceCalcolo ?? 0;
                elementi.Add(item);
                // rapporto is the variant here, so its Id matches values stored against this
                // activity. AsNoTracking reads them without change tracking, since they are only
                // copied.
                foreach (var valoripaga in (from Tvaloripaga in SOLTARIX.valoripaga
                                            join Telementributivi in SOLTARIX.elementiretributivi on Tvaloripaga.IdElemento equals Telementributivi.Id
                                            where Tvaloripaga.IdRapporto == rapporto.Id && Telementributivi.IndiceCalcolo >= 150
                                            select new { Tvaloripaga, Telementributivi }).AsNoTracking().Select(h => new { Tvaloripaga = h.Tvaloripaga, Telementributivi = h.Telementributivi }).ToList())
                {
                    // These items carry the pay value's own Id, not the element's Id as the first
                    // item does, and set only index and amount.
                    item = new LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi();
                    item.Id = valoripaga.Tvaloripaga.Id;
                    // The >= 150 filter excludes null indexes, so Value has a number.
                    item.IndiceCalcolo = valoripaga.Telementributivi.IndiceCalcolo.Value;
                    item.Valore = valoripaga.Tvaloripaga.Valore;
                    elementi.Add(item);
                }
            }
            return elementi;
        }
        /// <summary>
        /// This maps a pay value to an element. For type "Q", a non-zero value is also stored as
        /// the quantity.
        /// </summary>
        /// <summary>
        /// This builds the pay elements stored on the contract itself at a date. Level, province
        /// and company are optional keys of a contract value: a value with the key set applies
        /// only to that level, province or company, and for each element the most specific value
        /// wins, then the latest one on or before the date.
        /// </summary>
        internal ObservableCollection<LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi> GetElementiContrattuali(int idcontratto, DateTime datadecorrenza, int? idprovincia, int? idlivello, int? idaziendaminimi)
        {
            ObservableCollection<LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi> elementi = new ObservableCollection<Model.ElementiRetributivi>();
            using (LibreriaDBContext SOLTARIX = new LibreriaDBContext())
            {
                // Keeps the contract's values dated up to the date whose level, province and
                // company are either unset or equal to the given ones. A null argument therefore
                // matches only values with that key unset.
                var lista = SOLTARIX.valoripaga.Include("elementiretributivi")
                    .Where(x => x.IdContratto == idcontratto && x.Decorrenza <= datadecorrenza
                             && (x.IdLivello == null || x.IdLivello == idlivello)
                             && (x.IdProvincia == null || x.IdProvincia == idprovincia)
                             && (x.IdAzienda == null || x.IdAzienda == idaziendaminimi))
                    .ToList();
                foreach (var gruppo in lista.GroupBy(x => x.IdElemento))
                {
                    // True sorts before false when descending, so set keys come first. Example: a
                    // value keyed to the level from an older date beats a later value with no
                    // keys. Between two values with the same keys set, the later Decorrenza wins.
                    valoripaga item = gruppo.OrderByDescending(x => x.IdLivello != null)
                                            .ThenByDescending(x => x.IdProvincia != null)
                                            .ThenByDescending(x => x.IdAzienda != null)
                                            .ThenByDescending(x => x.Decorrenza).First();
                    elementi.Add(nuovoelemento(item));
                }
            }
            return elementi;
        }
        /// <summary>
        /// Reads the value's element through item.elementiretributivi, which must be loaded. A null
        /// swAssorbibile maps to false and a null IndiceCalcolo to 0. For other calculation types,
        /// Quantita keeps its default.
        /// </summary>
        private LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi nuovoelemento(valoripaga item)
        {
            LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi elemento = new Model.ElementiRetributivi();
            elemento.Id = item.elementiretributivi.Id;
            elemento.swEsclusioneRiprPT = item.elementiretributivi.swEsclusioneRiprPT;
            elemento.TipoCalcolo = item.elementiretributivi.TipoCalcolo;
            elemento.Tipo = item.elementiretributivi.Tipo;
            elemento.Valore = item.Valore;
            elemento.swEsclusioneRetribuzione = item.elementiretributivi.swEsclusioneRetribuzione;
            elemento.swAssoggettamentoSindacato = item.elementiretributivi.swAssoggettamentoSindacato;
            elemento.IndiceCalcolo = item.elementiretributivi.IndiceCalcolo ?? 0;
            if (item.elementiretributivi.TipoCalcolo == "Q" && item.Valore != (decimal)0)
                elemento.Quantita = item.Valore;
            elemento.swAssorbibile = item.elementiretributivi.swAssorbibile != null && item.elementiretributivi.swAssorbibile != false ? true : false;
            return elemento;
        }
        /// <summary>
        /// Builds the pay model of one employment variant at datadecorrenza. The company of the
        /// variant's employment is returned through idaziendaminimi and is also used as the company
        /// key for level elements.
        /// </summary>
        internal Model.Variante GetVariante(int Id, DateTime datadecorrenza, int? idprovincia, out int? idaziendaminimi)
        {
            Model.Variante model = new Model.Variante();
            model.ElementiRetributivi = new ObservableCollection<LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi>();
            using (LibreriaDBContext SOLTARIX = new LibreriaDBContext())
            {
                // Loaded with its employment only to read the company before the larger query.
                var rapporto = SOLTARIX.rapportilavorovarianti.Include("rapportilavoro").Where(z => z.Id == Id).FirstOrDefault();
                idaziendaminimi = rapporto.rapportilavoro.IdAzienda;


                // One projection loads the variant, its employment, contract, qualification,
                // level, its own pay values with their elements, the activity site's registry
                // data, and the full apprenticeship tree of starts, seniority bands and band
                // values.
                var attivita = SOLTARIX.rapportilavorovarianti.Join(SOLTARIX.contratti, rapportilavorovarianti => rapportilavorovarianti.IdContratto, contratti => contratti.Id, (rapportilavorovarianti, contratti) => new { rapportilavorovarianti, contratti }).Where(h => h.rapportilavorovarianti.Id == Id)
                    .Select(h => new
                    {
                        rapportilavorovarianti = h.rapportilavorovarianti,
                        rapportilavoro = h.rapportilavorovarianti.rapportilavoro,
                        contratti = h.contratti,
                        qualifiche = h.rapportilavorovarianti.qualifiche,
                        livelli = h.rapportilavorovarianti.livelli,
                        valoripaga = h.rapportilavorovarianti.valoripaga.Join(SOLTARIX.elementiretributivi, valoripaga => valoripaga.IdElemento, elementributivi => elementributivi.Id, (valoripaga, elementributivi) => new
                        {
                            valoripaga,
                            elementiretributivi = valoripaga.elementiretributivi
                        }),
                        anagraficasede = h.rapportilavorovarianti.aziendeattivita.aziendesedi.anagrafica,
                        datiapprendistato = new
                        {
                            apprendistatato = new
                            {
                                apprendistatodecorrenze = h.rapportilavorovarianti.apprendistato.apprendistatodecorrenze.Select(decorrenza => new
                                {
                                    decorrenza = decorrenza,
                                    livelli = decorrenza.livelli,
                                    apprendistatoanzianita = (decorrenza.apprendistatoanzianita.Select(anzianita => new
                                    {
                                        anzianita = anzianita,
                                        apprendistatovalori = anzianita.apprendistatovalori.Select(anzianitavalori => new
                                        {
                                            anzianitavalori = anzianitavalori,
                                            elementiretributivi = anzianitavalori.elementiretributivi,
                                            livelli = anzianitavalori.livelli
                                        })
                                    }))
                                })
                            }
                        }
                    }).FirstOrDefault();

                // With 999 the province is resolved from the activity's site and cash fund, and
                // the result may be null.
                if (idprovincia == 999)
                    idprovincia = LeggiProvinciaAttivita(attivita.rapportilavorovarianti.IdAziendeAttivita, attivita.anagraficasede);
                // A pay type other than O, G or M leaves TipoValori at bridator default.
                switch (attivita.rapportilavorovarianti.TipoRetribuzione)
                {
                    case "O":
                        model.TipoValori = TipoValori.Orario;
                        break;
                    case "G":
                        model.TipoValori = TipoValori.Giornaliero;
                        break;
                    case "M":
                        model.TipoValori = TipoValori.Mensile;
                        break;
                }
                // The hourly divisor comes from the variant's contract hours, falling back to the
                // contract when those are null or zero. It is 0 when both are missing. Weekly
                // hours use the same fallback, while the daily divisor and part-time hours have no
                // fallback.
                model.DivisoreOrario = attivita.rapportilavorovarianti.OreContrattuali != null ? (decimal)attivita.rapportilavorovarianti.OreContrattuali.Value : (decimal)0;
                if (model.DivisoreOrario == 0)
                    model.DivisoreOrario = attivita.rapportilavorovarianti.contratti.DivisoreOrario != null ? attivita.rapportilavorovarianti.contratti.DivisoreOrario.Value : (decimal)0;
                model.DivisoreGiornaliero = attivita.rapportilavorovarianti.contratti.DivisoreGiornaliero != null ? attivita.rapportilavorovarianti.contratti.DivisoreGiornaliero.Value : (decimal)0;
                model.OreSettimanali = attivita.rapportilavorovarianti.OreSettimanali != null ? attivita.rapportilavorovarianti.OreSettimanali.Value : (decimal)0;
                if (model.OreSettimanali == 0)
                    model.OreSettimanali = attivita.rapportilavorovarianti.contratti.OreSettimanali != null ? attivita.rapportilavorovarianti.contratti.OreSettimanali.Value : (decimal)0;
                model.OrePartTime = attivita.rapportilavorovarianti.OrePartTime != null ? attivita.rapportilavorovarianti.OrePartTime.Value : (decimal)0;
                model.IdContratto = attivita.rapportilavorovarianti.IdContratto;
                model.IdLivello = attivita.rapportilavorovarianti.IdLivello;
                ObservableCollection<DateTime> decorrenzeapprendistato = new ObservableCollection<DateTime>();
                // The apprenticeship path needs at least one apprenticeship start and a
                // qualification that Varie.swApprendista accepts. Otherwise only the level's full
                // elements are used.
                if (attivita.datiapprendistato != null && attivita.datiapprendistato.apprendistatato.apprendistatodecorrenze.Count() > 0 && Varie.swApprendista(attivita.qualifiche.QualificaAssicurativa))
                {
                    // Keeps distinct start dates up to datadecorrenza in ascending order, so Last
                    // is the latest start in force.
                    decorrenzeapprendistato = new ObservableCollection<DateTime>((from x in attivita.datiapprendistato.apprendistatato.apprendistatodecorrenze orderby x.decorrenza.Decorrenza select x.decorrenza.Decorrenza).Distinct().Where(z => z <= datadecorrenza));
                    DateTime decorrenzaapprendistato = decorrenzeapprendistato.Last();
                    var apprendistato = attivita.datiapprendistato.apprendistatato.apprendistatodecorrenze.Select(x => x.decorrenza).FirstOrDefault(x => x.Decorrenza == decorrenzaapprendistato);
                    // Counts months from hiring to the date, plus earlier apprenticeship months,
                    // plus one when hiring fell on day 1. Example: hired on the 1st of March, date
                    // in May of the next year, 3 earlier months gives 12+2+3+1 = 18.
                    int mesianzianita = ((datadecorrenza.Year - attivita.rapportilavoro.DataAssunzione.Year) * 12 + (datadecorrenza.Month - attivita.rapportilavoro.DataAssunzione.Month)) + (attivita.rapportilavorovarianti.MesiApprendistatoPrecedenti.HasValue ? attivita.rapportilavorovarianti.MesiApprendistatoPrecedenti.Value : 0);
                    if (attivita.rapportilavoro.DataAssunzione.Day == 1)
                        mesianzianita += 1;
                    // The band is the smallest MeseAnzianita not below the seniority: with
                    // thresholds 12, 24 and 36 and seniority 18 it is 24. When seniority is past
                    // every threshold, nothing is added here, and the level branch does not run
                    // either, since it is the else of the outer test.
                    var aa = new ObservableCollection<byte>((from x in apprendistato.apprendistatoanzianita select x.MeseAnzianita).OrderBy(x => x).Where(x => x >= mesianzianita));
                    if (aa.Count > 0)
                    {
                        int anzianita = aa.First();
                        var aa1 = apprendistato.apprendistatoanzianita.Where(x => x.MeseAnzianita == anzianita).FirstOrDefault();
                        // A value row with no pay element is a percentage of a whole level. Bridator
                        // level is either the row's own level or the apprenticeship level, and
                        // Valore is passed on as the percentage.
                        var a_elemento = aa1.apprendistatovalori.Where(x => x.elementiretributivi == null).FirstOrDefault();
                        if (a_elemento != null)
                        {
                            if (a_elemento.livelli != null)
                                GetElementiLivello(model.ElementiRetributivi, a_elemento.livelli.Id, datadecorrenza, idprovincia, idaziendaminimi, a_elemento.Valore);
                            else
                                GetElementiLivello(model.ElementiRetributivi, apprendistato.livelli.Id, datadecorrenza, idprovincia, idaziendaminimi, a_elemento.Valore);
                        }
                        else
                        {
                            // Each row with an element adds one entry. For Tipo "I" the row's
                            // Valore is the amount itself; otherwise it is a percentage of that
                            // element's latest value, up to the date, on the row's IdLivello. For
                            // example, 60 of 1200 gives 720.00.
                            foreach (var item in aa1.apprendistatovalori.Where(x => x.elementiretributivi != null))
                            {
                                LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi elemento = new LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi();
                                elemento.Id = item.elementiretributivi.Id;
                                elemento.swEsclusioneRiprPT = item.elementiretributivi.swEsclusioneRiprPT;
                                elemento.IndiceCalcolo = item.elementiretributivi.IndiceCalcolo.Value;
                                if (item.Tipo == "I")
                                    elemento.Valore = item.Valore;
                                else
                                {
                                    var att = SOLTARIX.valoripaga.Where(x => x.IdLivello == item.IdLivello && x.IdElemento == item.elementiretributivi.Id && x.Decorrenza <= datadecorrenza).OrderByDescending(x => x.Decorrenza).FirstOrDefault();
                                    // When the level has no value at the date, the element is
                                    // still added with bridator default Valore.
                                    if (att != null)
                                        elemento.Valore = Math.Round(att.Valore * item.Valore / 100, 2);
                                }
                                model.ElementiRetributivi.Add(elemento);
                            }
                        }

                    }
                }
                else
                {
                    // A variant without an apprenticeship takes its level's elements at full
                    // value, because percentuale 0 means a factor of 1.
                    if (attivita.livelli != null)
                        GetElementiLivello(model.ElementiRetributivi, attivita.livelli.Id, datadecorrenza, idprovincia, idaziendaminimi, 0);
                }
                // The variant's own values are appended after the level or apprenticeship
                // elements, in element Id order. An element present in both therefore appears
                // twice.
                if (attivita.valoripaga.Count() > 0)
                {
                    foreach (var item in attivita.valoripaga.OrderBy(x => x.elementiretributivi.Id))
                    {
                        LibreriaPaghe.CalcolaMinimi.Model.ElementiRetributivi elemento = nuovoelemento(item.valoripaga);
                        model.ElementiRetributivi.Add(elemento);
                        // For quantity elements, nuovoelemento has put the stored quantity in
                        // Valore, and this step multiplies it by a unit amount. For example, 3
                        // units at 25.50 give 76.50. With no unit amount, Valore becomes 0.
                        if (elemento.TipoCalcolo == "Q")
                        {
                            valoripaga valoripaga;
                            if (elemento.Tipo == "L")
                            {
                                // Takes the latest date up to datadecorrenza among this variant's
                                // values for the element. The level's value must carry exactly
                                // that date to be used as the unit amount.
                                var aa1 = new ObservableCollection<DateTime>((from x in attivita.valoripaga where x.valoripaga.Decorrenza <= datadecorrenza && x.elementiretributivi.Id == elemento.Id orderby x.valoripaga.Decorrenza select x.valoripaga.Decorrenza).Select(x => x));
                                DateTime decmin = aa1.Last();
                                valoripaga = attivita.livelli.valoripaga.Where(x => x.Decorrenza == decmin && x.IdElemento == elemento.Id && x.IdLivello == attivita.livelli.Id).FirstOrDefault();
                                if (valoripaga != null)
                                    elemento.Valore *= valoripaga.Valore;
                                else
                                    elemento.Valore = 0;
                            }
                            if (elemento.Tipo == "G")
                            {
                                // The unit amount comes from the contract's values: the first one
                                // for the element dated on or before the latest contract date up
                                // to datadecorrenza, in the order the collection returns.
                                var aa1 = new ObservableCollection<DateTime>((from x in attivita.contratti.valoripaga where x.Decorrenza <= datadecorrenza && x.elementiretributivi.Id == elemento.Id orderby x.Decorrenza select x.Decorrenza).Select(x => x));
                                DateTime decmin = aa1.Last();
                                valoripaga = attivita.contratti.valoripaga.Where(x => x.Decorrenza <= decmin && x.elementiretributivi.Id == elemento.Id).FirstOrDefault();
                                if (valoripaga != null)
                                    elemento.Valore *= valoripaga.Valore;
                                else
                                    elemento.Valore = 0;
                            }
                        }
                    }
                }
            }
            return model;
        }
        /// <summary>
        /// Resolves a province for an activity in two steps. The first is the municipality whose
        /// CodiceCatastale equals the site's ComuneLegale, read from the files context. The second
        /// is the cash fund linked to the activity's entities, whose IdProvincia replaces the first
        /// result when such a fund exists. It returns null when neither step finds one.
        /// </summary>
        private int? LeggiProvinciaAttivita(int idAziendeAttivita, anagrafica anagraficasede)
        {
            int? provincia = null;
            using (LibreriaFilesContext DBFile = new LibreriaFilesContext())
            {
                var comune = DBFile.comuni.FirstOrDefault(x => x.CodiceCatastale == anagraficasede.ComuneLegale);
                if (comune != null)
                    provincia = comune.IdProvince == null ? null : (int?)comune.IdProvince;
            }
            using (LibreriaDBContext SOLTARIX = new LibreriaDBContext())
            {
                // Only the first linked entity that has a cash fund is used.
                var cassaedile = (from Tente in SOLTARIX.aziendeattivitaenti
                                  where Tente.IdAttivita == idAziendeAttivita
                                  && Tente.aziendeenti.IdCasseEdili != null
                                  select Tente.aziendeenti.casseedili).FirstOrDefault();
                if (cassaedile != null)
                    provincia = cassaedile.IdProvincia;
            }
            return provincia;
        }
    }

}
