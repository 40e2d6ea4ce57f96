/*
 * Builds a Ceebilancio model for the current company and a given year. A first query reads the
 * saved header with its value lines (each with its linked accounts) and its NI schedules (each
 * with its values), and copies them into new model objects held in observable collections. When a
 * record is found, the code loads the taxonomy entries for the record's TipoBilancio from a second
 * context. It then reads the previous year's value lines and adds each amount to ImportoPrecedente
 * of the matching current-year line. When loading 2016, previous-year rows are first remapped to
 * the new layout's taxonomy ids, and some of them also feed extra lines.
 */
using Libreria.DataContext;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace BilancioCEE.DataAccess
{
  public partial class BilancioCEEProvider
    {

        /// <summary>
        /// Returns null if the current company has no record for esercizio; otherwise the result
        /// holds both the saved amounts and ImportoPrecedente totals built from esercizio - 1. A
        /// taxonomy code missing from the lookups below makes First throw, so the whole load fails
        /// rather than skipping that row.
        /// </summary>
        internal Model.Ceebilancio LeggiBilancio(int esercizio)
        {
            // Stays null unless the loop below runs, and the check after the first context relies
            // on that to decide whether any previous-year work happens.
            Model.Ceebilancio bilancio = null;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            { 
                // The filter uses Libreria.InfoGlobali.IdAziendaCorrente, so the result depends on
                // which company is current at the time of the call, not on any argument.
                var db = (from Tbil in DNROC.ceebilancio
                          where Tbil.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente &&
                                Tbil.Esercizio == esercizio
                          select new
                          {
                              bilancio = Tbil,
                              valori = (from Tvalori in DNROC.ceebilanciovalori
                                       where Tvalori.IdCeeBilancio == Tbil.Id
                                       select new
                                       {
                                           valore =Tvalori,
                                           conti = (from TConti in DNROC.ceebilancioconti
                                                   where TConti.IdCeeBilancioValori == Tvalori.Id
                                                   select TConti).ToList()
                                       }).ToList(),
                              ni = (from Tni in DNROC.ceebilancioni
                                   where Tni.IdCeeBilancio == Tbil.Id
                                   select new
                                   {
                                       ni =Tni,
                                       valori = (from Tvalori in DNROC.ceebilancionivalori
                                                where Tvalori.IdCeeBilancioNI == Tni.Id
                                                select Tvalori).ToList()
                                   }).ToList()
                          }
                                  ).ToList();
                // Only the first header is turned into a model: the break at the end of the body
                // stops after one pass, so any further rows for the same company and year are
                // ignored.
                foreach (var bil in db)
                {
                    bilancio = new Model.Ceebilancio();
                    Libreria.GestioneDB.CopiaProprieta(bil.bilancio, bilancio);
                    // The collections are created after the property copy, so they start empty and
                    // hold only the model objects built in the loops below.
                    bilancio.ListaValori = new ObservableCollection<Model.Ceebilanciovalori>();
                    bilancio.ListaProspettiNI = new ObservableCollection<Model.Ceebilancioni>();
                    foreach(var valori in bil.valori)
                    {
                        Model.Ceebilanciovalori value = new Model.Ceebilanciovalori();
                        Libreria.GestioneDB.CopiaProprieta(valori.valore, value);
                        value.ListaConti = new ObservableCollection<Model.Ceebilancioconti>();
                        // Starts Collapsed and is switched to Visible only when at least one
                        // account row is linked to this value line.
                        value.swValoreCalcolato = System.Windows.Visibility.Collapsed;
                        foreach (var conto in valori.conti)
                        {
                            Model.Ceebilancioconti tna = new Model.Ceebilancioconti();
                            Libreria.GestioneDB.CopiaProprieta(conto, tna);
                            value.ListaConti.Add(tna);
                        }
                        if(value.ListaConti.Count() != 0)
                            value.swValoreCalcolato = System.Windows.Visibility.Visible;
                        bilancio.ListaValori.Add(value);
                    }
                    foreach (var Ni in bil.ni)
                    {
                        Model.Ceebilancioni ni = new Model.Ceebilancioni();
                        Libreria.GestioneDB.CopiaProprieta(Ni.ni, ni);
                        ni.ListaValori = new ObservableCollection<Model.Ceebilancionivalori>();
                        foreach (var valori in Ni.valori)
                        {
                            Model.Ceebilancionivalori value = new Model.Ceebilancionivalori();
                            Libreria.GestioneDB.CopiaProprieta(valori, value);
                            ni.ListaValori.Add(value);
                        }
                        bilancio.ListaProspettiNI.Add(ni);
                    }
                    break;
                }
            }
            // The previous-year pass needs TipoBilancio from the loaded record, so it is skipped
            // when nothing was found and null is returned.
            if (bilancio != null)
            {
                var add = new ObservableCollection<Model.Tassonomiabilanci>();
                // Taxonomy entries come from a separate files context and are filtered by the
                // record's TipoBilancio; every later lookup by Id, CodiceCompleto or Descrizione
                // searches only this list.
                using (Libreria.DataContext.LibreriaFilesContext DNRF = new Libreria.DataContext.LibreriaFilesContext())
                {
                    var db = (from Tasso in DNRF.tassonomiabilanci
                              where Tasso.Tassonomia == bilancio.TipoBilancio
                              select new
                              {
                                  Tassonomiabilanci = Tasso
                              }
                              );
                    foreach (var tasso in db)
                    {
                        Model.Tassonomiabilanci tassonomia = new Model.Tassonomiabilanci();
                        Libreria.GestioneDB.CopiaProprieta(tasso.Tassonomiabilanci, tassonomia);
                        add.Add(tassonomia);
                    }
                }
                using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
                {
                    int idtassonomia = 0;
                    // Reads only the value lines of the previous year for the same company. Unlike
                    // the first query, every matching header is walked, so each of them adds to
                    // the totals.
                    var x = (from Tbil in DNROC.ceebilancio
                            where Tbil.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente &&
                                Tbil.Esercizio == esercizio -1
                            select new
                            {
                                valori = (from Tvalori in DNROC.ceebilanciovalori
                                         where Tvalori.IdCeeBilancio == Tbil.Id
                                         select Tvalori).ToList()
                            }
                                  ).ToList();
                    // These hold ids resolved by the PPAVI, EE20 and EE21 cases. They live outside
                    // the row loop, so a value set by one row stays in force for all the rows that
                    // follow.
                    int id442 = 0;
                    int id360 = 0;
                    int id431 = 0;
                    foreach (var xx in x)
                    {
                        foreach (var itemv in xx.valori)
                        {
                            // eo marks that the current row itself went through the EE20 or EE21
                            // case. The flag is needed because other rows can map to the same id:
                            // APD resolves to the EE20c id, which equals id360 once an EE20 row
                            // was seen, but with eo false it posts only to that one line.
                            bool eo = false;
                            // By default a row keeps its own taxonomy id. The 2016 remap may
                            // replace it, and 0 means the row is dropped.
                            idtassonomia = itemv.IdTassonomia;
                            // A previous-year row whose IdTassonomia is not among the entries for
                            // the current TipoBilancio makes First throw.
                            var tax = add.First(T => T.Id == Convert.ToInt32(itemv.IdTassonomia));

                            // codice is CodiceCompleto with a leading part as long as the trimmed
                            // TipoBilancio cut off. For example, with a 3-character trimmed type
                            // and CodiceCompleto "xyzEE20", codice is "EE20". Substring throws if
                            // CodiceCompleto is shorter than that prefix; a null or empty code
                            // leaves codice empty, which matches no case.
                            string codice = string.Empty;
                            if (!string.IsNullOrEmpty(tax.CodiceCompleto))
                                codice = tax.CodiceCompleto.Substring(bilancio.TipoBilancio.Trim().Length);
                            #region
                            // The layout remapping runs only when loading 2016, so only rows from
                            // 2015 are translated. In every other year each row keeps bridator own
                            // taxonomy id.
                            if (esercizio == 2016)
                            {
                                // Rows of Tipo AO are dropped first, but the switch runs
                                // afterwards and can still give them an id if their code matches a
                                // case that assigns one.
                                if(tax.Tipo == "AO")
                                    idtassonomia = 0;

                                // Each case does one of three things: it moves the row to its
                                // parent entry's id, it moves it to a named target line found by
                                // code, or it sets 0 to drop the row. IdParent.Value throws when
                                // the entry has no parent. Codes with no case keep the row's own
                                // id.
                                switch (codice)
                                {
                                    #region
                                    case "APA":
                                        idtassonomia = tax.IdParent.Value;
                                        break;
                                    case "APA1":
                                    case "APA2":
                                        idtassonomia = 0;
                                        break;
                                    case "APBI":
                                        idtassonomia = tax.IdParent.Value;
                                        break;
                                    case "APBIa":
                                    case "APBIb":
                                    case "APBIc":
                                        idtassonomia = 0;
                                        break;
                                    case "APBII":
                                        idtassonomia = tax.IdParent.Value;
                                        break;
                                    case "APBIIa":
                                    case "APBIIb":
                                    case "AAPBIIc":
                                        idtassonomia = 0;
                                        break;
                                    case "APBIII":
                                        idtassonomia = tax.IdParent.Value;
                                        break;
                                    case "APBIIIa":
                                    case "APBIIIa1":
                                    case "APBIIIa2":
                                    case "APBIIIb":
                                        idtassonomia = 0;
                                        break;
                                    case "APCI":
                                        idtassonomia = tax.IdParent.Value;
                                        break;
                                    case "APCIII":
                                        idtassonomia = tax.IdParent.Value;
                                        break;
                                    case "APCIV":
                                        idtassonomia = tax.IdParent.Value;
                                        break;
                                    case "APD":
                                        // APD amounts move to the EE20c line of the current type;
                                        // eo stays false, so the extra postings further down do
                                        // not run for this row.
                                        idtassonomia = add.First(T => T.CodiceCompleto == bilancio.TipoBilancio.Trim() + "EE20c").Id;
                                        break;
                                    case "EE":
                                        idtassonomia = 0;
                                        break;
                                    case "EE20":
                                        // EE20 posts to the EE20c line, stores that id in id360
                                        // and sets eo, which triggers the extra postings after the
                                        // match.
                                        idtassonomia = add.First(T => T.CodiceCompleto == bilancio.TipoBilancio.Trim() + "EE20c").Id;
                                        id360 = idtassonomia;
                                        eo = true;
                                        break;
                                    case "EE20a":
                                    case "EE20c":
                                        idtassonomia = 0;
                                        break;
                                    case "EE21":
                                        // EE21 posts to the EE21b line, with id431 and eo set so
                                        // that bridator amount is spread further below.
                                        idtassonomia = add.First(T => T.CodiceCompleto == bilancio.TipoBilancio.Trim() + "EE21b").Id;
                                        id431 = idtassonomia;
                                        eo = true;
                                        break;
                                    case "EE21a":
                                    case "EE21b":
                                    case "EE21d":
                                        idtassonomia = 0;
                                        break;
                                    case "EF22b":
                                    case "EF22c":
                                        // EF22b and EF22c both land on the EF22c line, so their
                                        // previous-year amounts are summed there.
                                        idtassonomia = add.First(T => T.CodiceCompleto == bilancio.TipoBilancio.Trim() + "EF22c").Id;
                                        break;
                                    case "PPAIX":
                                        // Substring(0, 3) requires CodiceCompleto to be at least 3
                                        // characters long. The target is looked up by bridator full
                                        // code, with the same prefix and a different suffix.
                                        idtassonomia = add.First(T => T.CodiceCompleto == tax.CodiceCompleto.Substring(0,3).Trim() + "PPBIX").Id;
                                        break;
                                    case "PPAIXb":
                                        idtassonomia = add.First(T => T.CodiceCompleto == tax.CodiceCompleto.Substring(0, 3).Trim() + "PPAIXb").Id;
                                        break;
                                    case "PPAIXc":
                                        idtassonomia = 0;
                                        break;
                                    case "PPAVI":
                                        // This target is found by its exact Descrizione rather
                                        // than by code, so First throws if no entry of the loaded
                                        // type carries that text.
                                        idtassonomia = add.First(T => T.Descrizione == "VI - Riserve statutarie").Id;
                                        id442 = idtassonomia;
                                        break;
                                    case "PPAVII":
                                        idtassonomia = add.First(T => T.CodiceCompleto == bilancio.TipoBilancio.Trim() + "PPAVIIa").Id;
                                        break;
                                    case "PPAVIIa": 
                                        idtassonomia = 0;
                                        break;
                                    case "PPAVIId":
                                    case "PPAVIIe":
                                    case "PPAVIIf":
                                    case "PPAVIIg":
                                    case "PPAVIIk":
                                    case "PPAVIIn":
                                    case "PPAVIIq":
                                    case "PPAVIIr":
                                    case "PPAVIIs":
                                    case "PPAVIIt":
                                    case "PPAVIIv":
                                    case "PPAVIIz":
                                        idtassonomia = 0;
                                        break;
                                    case "PPB":
                                        idtassonomia = tax.IdParent.Value;
                                        break;
                                    case "PPE":
                                        idtassonomia = tax.IdParent.Value;
                                        break;
                                    #endregion
                                }
                                // These description checks run after the switch and override it,
                                // so a row matched here is dropped even if a case had given it a
                                // target.
                                if (tax.Tipo == "AP" && tax.Descrizione == "2) crediti")
                                    idtassonomia = 0;
                                // Only entries with a null LivelloA are affected; an entry with
                                // LivelloA set and the same description keeps whatever id the
                                // switch gave it.
                                if (tax.Tipo == "AP" && tax.LivelloA == null && tax.Descrizione == "D) Ratei e risconti")
                                    idtassonomia = 0;
                                if (tax.Tipo == "PP" && tax.LivelloA == null && tax.Descrizione == "VII - Altre riserve, distintamente indicate")
                                    idtassonomia = 0;
                                if (tax.Tipo == "PP" && tax.LivelloA == null && tax.Descrizione == "IX - Utile (perdita) dell'esercizio")
                                    idtassonomia = 0;

                                if (tax.Tipo == "E" && tax.LivelloA == null && tax.Descrizione == "E) Proventi e oneri straordinari:")
                                    idtassonomia = 0;
                                if (tax.Tipo == "E" && tax.LivelloA == null && tax.Descrizione == "20) proventi")
                                    idtassonomia = 0;
                                if (tax.Tipo == "E" && tax.LivelloA == null && tax.Descrizione == "21) oneri")
                                    idtassonomia = 0;

                            }
                            #endregion
                            // Rows mapped to 0 add nothing. Rows whose id has no line in the
                            // current year's ListaValori also add nothing, with no error.
                            if (idtassonomia != 0)
                            {
                                // FirstOrDefault takes the first current-year line with that id,
                                // so if two lines share an id only the first one receives the
                                // amount.
                                var val = bilancio.ListaValori.FirstOrDefault(Q => Q.IdTassonomia == idtassonomia);
                                if (val != null)
                                {
                                    // ImportoPrecedente accumulates, so several previous-year rows
                                    // mapped to one line, such as EF22b and EF22c, add into the
                                    // same total.
                                    val.ImportoPrecedente = Libreria.FunzioniNumeriche.AggiungiValore(val.ImportoPrecedente, itemv.Importo);
                                    // Applies only to the EE20 row itself. Bridator amount is also
                                    // added to the EE20e, EE20f and EE20m lines, where those lines
                                    // exist.
                                    if (idtassonomia == id360 && eo == true)
                                    {
                                        // Each extra target is resolved first by code and then by
                                        // id. The code lookup throws if the entry is absent, while
                                        // a missing value line is simply skipped.
                                        int codice469 = add.First(T => T.CodiceCompleto == bilancio.TipoBilancio.Trim() + "EE20e").Id;
                                        var v469 = bilancio.ListaValori.FirstOrDefault(I => I.IdTassonomia == codice469);
                                        if (v469 != null)
                                            v469.ImportoPrecedente = Libreria.FunzioniNumeriche.AggiungiValore(v469.ImportoPrecedente, itemv.Importo);

                                        int codice470 = add.First(T => T.CodiceCompleto == bilancio.TipoBilancio.Trim() + "EE20f").Id;
                                        var v470 = bilancio.ListaValori.FirstOrDefault(I => I.IdTassonomia == codice470);
                                        if (v470 != null)
                                            v470.ImportoPrecedente = Libreria.FunzioniNumeriche.AggiungiValore(v470.ImportoPrecedente, itemv.Importo);

                                        int codice473 = add.First(T => T.CodiceCompleto == bilancio.TipoBilancio.Trim() + "EE20m").Id;
                                        var v473 = bilancio.ListaValori.FirstOrDefault(I => I.IdTassonomia == codice473);
                                        if (v473 != null)
                                            v473.ImportoPrecedente = Libreria.FunzioniNumeriche.AggiungiValore(v473.ImportoPrecedente, itemv.Importo);

                                    }
                                    // The EE21 row adds bridator amount to EE21c as well and subtracts
                                    // it from PPAVIIa. For example, an Importo of 100 gives +100
                                    // on EE21b, +100 on EE21c and -100 on PPAVIIa.
                                    if (idtassonomia == id431 && eo == true)
                                    {
                                        // The EE21c line gets the same amount as EE21b; the
                                        // PPAVIIa line below is reduced by it through
                                        // SottraiValore.
                                        int codice434 = add.First(T => T.CodiceCompleto == bilancio.TipoBilancio.Trim() + "EE21c").Id;
                                        var v434 = bilancio.ListaValori.FirstOrDefault(I => I.IdTassonomia == codice434);
                                        if (v434 != null)
                                            v434.ImportoPrecedente = Libreria.FunzioniNumeriche.AggiungiValore(v434.ImportoPrecedente, itemv.Importo);

                                        int codice431 = add.First(T => T.CodiceCompleto == bilancio.TipoBilancio.Trim() + "PPAVIIa").Id;
                                        var v431 = bilancio.ListaValori.FirstOrDefault(I => I.IdTassonomia == codice431);
                                        if (v431 != null)
                                            v431.ImportoPrecedente = Libreria.FunzioniNumeriche.SottraiValore(v431.ImportoPrecedente, itemv.Importo);
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // Either null, or the loaded record with the previous-year amounts folded into
            // ImportoPrecedente.
            return bilancio;
        }
    }
}
