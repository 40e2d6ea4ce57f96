/*
 * Loads, filters, saves and deletes tributi rows and their usage rows (tributiutilizzo), and
 * builds the lookup and print lists that TributiVVM binds to. Each method opens and disposes its
 * own LibreriaDBContext or LibreriaFilesContext, copies entity properties into Tributi.Model
 * objects through GestioneDB.CopiaProprieta, and returns ObservableCollections. Usages can come in
 * linked pairs: AggiornaUtilizzo adds a mirror usage on the source item that points back through
 * IdUtilizzoProvenienza, and CancellaUtilizzoPrecedente and CancellaUtilizzo find the mirror again
 * through that back-link. RegistraRavvedimento creates a new item, an "RV" usage on the original
 * and optional interest and penalty items linked by IdProvenienza, and Cancella removes those
 * links again.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using static Libreria.GestioneDB;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.VisualBasic;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.Intrinsics.Arm;
using System.Security.Policy;
using System.Windows;
using System.Windows.Controls;
using Tributi.Model;
using Tributi.VVModel;
using static Libreria.FunzioniNumeriche;

namespace Tributi.DataAccess
{
    /// <summary>
    /// The class has no fields, so calls share nothing but the database and an instance can be
    /// created wherever it is needed.
    /// </summary>
    public class TributiProvider
    {


        public TributiProvider()
        {
        }


        /// <summary>
        /// Table 23 comes from GestoreTabelle and the first row's description is overwritten with
        /// "Tutti". An empty table makes list[0] throw.
        /// </summary>
        internal ObservableCollection<Tabelle> CaricaTipiTributo()
        {
            ObservableCollection<Tabelle> list = GestoreTabelle.GetTabelle(23);
            list[0].Descrizione = "Tutti";
            return list;
        }
        /// <summary>
        /// A fixed list of TipoImporto filter codes. CaricaTributi treats "T" as no filter and "CT"
        /// as any code starting with "C" ("C", "CM" and "CI"), and matches every other code
        /// exactly.
        /// </summary>
        internal ObservableCollection<Tabelle> CaricaTipiImporto()
        {
            ObservableCollection<Tabelle> list = new ObservableCollection<Tabelle>();
            list.Add(new Tabelle { Codice = "D", Descrizione = "Debito" });
            list.Add(new Tabelle { Codice = "C", Descrizione = "Credito automatico" });
            list.Add(new Tabelle { Codice = "CM", Descrizione = "Credito manuale" });
            list.Add(new Tabelle { Codice = "CI", Descrizione = "Credito iniziale" });
            list.Add(new Tabelle { Codice = "CT", Descrizione = "Tutti i crediti" });
            list.Add(new Tabelle { Codice = "T", Descrizione = "Tutti" });
            return list;
        }

        /// <summary>
        /// Every tabf24 row from the files context is copied into a new Tabf24 model, with no
        /// filter and in the order the query returns them.
        /// </summary>
        internal ObservableCollection<Tabf24> CaricaCodiciF24()
        {
            ObservableCollection<Tabf24> list = new ObservableCollection<Tabf24>();
            using (var Context = new LibreriaFilesContext())
            {
                var lista = Context.tabf24;
                foreach (Libreria.Model.tabf24 itx in lista)
                {
                    Tabf24 tabfnew = new Tabf24();
                    GestioneDB.CopiaProprieta(itx, tabfnew);
                    list.Add(tabfnew);
                }
            }
            return list;
        }
                


        /// <summary>
        /// Inserts the row when nuovo is true and otherwise updates the row whose Id matches the
        /// model. After copying the properties, Ente is derived from Tipo. When the save succeeds,
        /// the database Id is written back to the model, so a later call with nuovo false finds the
        /// same row.
        /// </summary>
        public bool Aggiorna(Tributi.Model.Tributi itemdarec, bool nuovo)
        {
            using (var Context = new LibreriaDBContext())
            {
                tributi itemdaaggiornare = null;
                if (nuovo)
                {
                    itemdaaggiornare = new tributi();
                }
                else
                {
                    itemdaaggiornare = Context.tributi.FirstOrDefault(z => z.Id == itemdarec.Id);
                }
                GestioneDB.CopiaProprieta(itemdarec, itemdaaggiornare);
                // Tipo sets Ente: AE 1, AI 2, AP 3, TA 4, CL 5, EN 6 and RP 10. Any other Tipo
                // keeps the Ente copied from the model. Duplica uses the same mapping, and
                // CaricaTributiResidui applies it too.
                switch (itemdaaggiornare.Tipo)
                {
                    case "AE":
                        itemdaaggiornare.Ente = 1;
                        break;
                    case "AI":
                        itemdaaggiornare.Ente = 2;
                        break;
                    case "AP":
                        itemdaaggiornare.Ente = 3;
                        break;
                    case "TA":
                        itemdaaggiornare.Ente = 4;
                        break;
                    case "CL":
                        itemdaaggiornare.Ente = 5;
                        break;
                    case "EN":
                        itemdaaggiornare.Ente = 6;
                        break;
                    case "RP":
                        itemdaaggiornare.Ente = 10;
                        break;
                }
                // Only a new entity must be added. An existing one was loaded by this context and
                // is tracked, so the save stores the copied changes.
                if (nuovo)
                    Context.tributi.Add(itemdaaggiornare);
                var ret = GestioneDB.Salvadati(Context);
                // The Id is only written back on success, so after a failed insert the model keeps
                // its previous Id.
                if (ret)
                    itemdarec.Id = itemdaaggiornare.Id;
                return ret;
            }
        }

        /// <summary>
        /// Deleting an item also removes the "RV" usages whose source is this item. After a
        /// successful save, every item whose IdProvenienza points to this item (the interest and
        /// penalty rows of a settlement) is deleted, each with bridator own save. The result of those
        /// later saves is not reflected in the return value.
        /// </summary>
        public bool Cancella(Tributi.Model.Tributi itemdacanc)
        {
            bool ret = true;
            int idprovenienza = itemdacanc.Id;
            using (var Context = new LibreriaDBContext())
            {
                var cancitem = Context.tributi.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    // Only usages with Provenienza "RV" that take this item as their source are
                    // removed. Usages of other kinds that point here are left in place.
                    var utilizzi = Context.tributiutilizzo.Where(x => x.IdTributoProvenienza == cancitem.Id && x.Provenienza == "RV");
                    foreach (var utilizzo in utilizzi)
                        Context.Remove(utilizzo);
                    Context.Remove(cancitem);
                }
                // The save runs even when the row was not found, and only a true result lets the
                // linked rows below be deleted.
                ret = GestioneDB.Salvadati(Context);
                if (ret)
                {
                    var lsttabrav = Context.tributi.Where(tr => tr.IdProvenienza == idprovenienza);
                    // The Ids are materialized first, so the loop does not remove and save rows
                    // while the query over the same table is still being read.
                    var lsttab = lsttabrav.Select(tr => new { Id = tr.Id }).ToList();
                    foreach (var item in lsttab)
                    {
                        // Each linked row is loaded again by Id and saved on its own. First throws
                        // if a row disappears between the two reads.
                        Context.Remove(Context.tributi.First(x => x.Id == item.Id));
                        GestioneDB.Salvadati(Context);
                    }
                }
            }
            return ret;

        }

        /// <summary>
        /// Only IdAzienda and Anno are filtered in the database, together with the usages, their
        /// deleghe and their source items. Every other filter is applied in memory on each row. The
        /// result is sorted by Tipo, Codice, Matricola and Mese.
        /// </summary>
        internal ObservableCollection<Tributi.Model.Tributi> CaricaTributi(int idazienda, int anno, int mese,
            string tipo, string tipoimporto, string provenienza, string sede, string codice, string matricola, bool swresiduozero)
        {
            // Sede, codice and matricola are upper-cased because the comparisons below are exact
            // and case-sensitive.
            if (sede != null)
                sede = sede.ToUpper();
            if (codice != null)
                codice = codice.ToUpper();
            if (matricola != null)
                matricola = matricola.ToUpper();
            ObservableCollection<Tributi.Model.Tributi> tabtributi = new ObservableCollection<Tributi.Model.Tributi>();
            using (var Context = new LibreriaDBContext())
            {
                foreach (var tributo in Context.tributi.Include("tributiutilizzo").Include("tributiutilizzo.deleghe")
                    .Include("tributiutilizzo.tributi_IdTributoProvenienza")
                    .Where(x => x.IdAzienda == idazienda && x.Anno == anno))
                {
                    // The flag starts true and any failing test clears it. Later tests still run,
                    // so a row is kept only if it passes every one.
                    bool flag = true;
                    // Mese 0 means every month, and an empty tipo means every type.
                    if (mese != 0 && tributo.Mese != mese) flag = false;
                    if (!string.IsNullOrEmpty(tipo) && tributo.Tipo != tipo) flag = false;
                    if (tipoimporto != "T")
                    {
                        if (tipoimporto == "CT")
                        {
                            // With "CT", only the first character is checked, so "C", "CM" and
                            // "CI" all pass and "D" is dropped. A null or empty TipoImporto would
                            // make Substring throw.
                            if (tributo.TipoImporto.Substring(0, 1) != "C") flag = false;
                        }
                        else
                        {
                            if (tributo.TipoImporto != tipoimporto) flag = false;
                        }
                    }
                    // Provenienza "T" disables this filter. Any other value, including null, must
                    // match exactly.
                    if (provenienza != "T" && tributo.Provenienza != provenienza) flag = false;
                    if (!string.IsNullOrEmpty(sede) && tributo.SedeRegione != sede) flag = false;
                    if (!string.IsNullOrEmpty(codice))
                    {
                        // A trailing "*" turns the code into a prefix match: "10*" keeps every
                        // code starting with "10". A lone "*" gives an empty prefix and keeps
                        // every code.
                        if (codice.Substring(codice.Length - 1, 1) == "*")
                        {
                            if (!tributo.Codice.StartsWith(codice.Substring(0, codice.Length - 1)))
                                flag = false;
                        }
                        else
                        {
                            if (tributo.Codice != codice) flag = false;
                        }
                    }
                    if (!string.IsNullOrEmpty(matricola) && tributo.Matricola != matricola) flag = false;
                    // When requested, rows whose Importo minus the sum of their usages is exactly
                    // zero are dropped. For example, 100 with usages of 60 and 40 is dropped,
                    // while 100 with 60 (residue 40) or with 120 (residue -20) is kept.
                    if (swresiduozero)
                    {
                        decimal credito = tributo.Importo;
                        if (tributo.tributiutilizzo != null)
                            credito -= tributo.tributiutilizzo.Select(z => z.Importo).Sum();
                        if (credito == 0) flag = false;
                    }

                    if (flag)
                        tabtributi.Add(PrendiTributo(tributo));
                }
            }
            ObservableCollection<Tributi.Model.Tributi> output = new ObservableCollection<Tributi.Model.Tributi>(tabtributi
                .OrderBy(o => o.Tipo).ThenBy(o1 => o1.Codice).ThenBy(o3 => o3.Matricola).ThenBy(o2 => o2.Mese));
            return output;
        }

        

        /// <summary>
        /// Saves one usage and keeps its mirror on the source item in step. cloneutilizzo is the
        /// state before the edit, or null for a new usage, and its old mirror is deleted before a
        /// new one is created. The return value reflects only the first save.
        /// </summary>
        public bool AggiornaUtilizzo(Tributi.Model.Tributiutilizzo itemdarec, bool nuovo, Tributi.Model.Tributiutilizzo cloneutilizzo)
        {
            using (var Context = new LibreriaDBContext())
            {
                tributiutilizzo itemdaaggiornare = null;
                if (nuovo)
                {
                    itemdaaggiornare = new tributiutilizzo();
                }
                else
                {
                    itemdaaggiornare = Context.tributiutilizzo.FirstOrDefault(z => z.Id == itemdarec.Id);
                }
                GestioneDB.CopiaProprieta(itemdarec, itemdaaggiornare);
                // The back-link is cleared on every save and set again below only if a new mirror
                // is created, so an edit that removes the source leaves no link to a deleted
                // mirror.
                itemdaaggiornare.IdUtilizzoProvenienza = null;
                if (nuovo)
                    Context.tributiutilizzo.Add(itemdaaggiornare);
                var ret = GestioneDB.Salvadati(Context);
                if (ret)
                    itemdarec.Id = itemdaaggiornare.Id;

                // The old mirror is found through its back-link to the usage's Id and deleted in a
                // separate context, after the first save has already been made.
                CancellaUtilizzoPrecedente(cloneutilizzo);
                // Usages without a source item, and usages with Provenienza "LI", get no mirror.
                if (itemdarec.IdTributoProvenienza != null && itemdarec.Provenienza != "LI")
                {
                    tributiutilizzo UtilizzoDaTributo = new tributiutilizzo();
                    // IdTributoProvenienza was copied from itemdarec, which was just checked to be
                    // non-null, so .Value has a value here.
                    UtilizzoDaTributo.IdTributi = itemdaaggiornare.IdTributoProvenienza.Value;
                    // The mirror swaps AC and AD and keeps any other Provenienza. For example, an
                    // "AC" usage on item 5 sourced from item 9 produces an "AD" usage on item 9
                    // whose source is item 5.
                    switch (itemdaaggiornare.Provenienza)
                    {
                        case "AC":
                            UtilizzoDaTributo.Provenienza = "AD";
                            break;
                        case "AD":
                            UtilizzoDaTributo.Provenienza = "AC";
                            break;
                        default:
                            UtilizzoDaTributo.Provenienza = itemdaaggiornare.Provenienza;
                            break;
                    }
                    UtilizzoDaTributo.IdTributoProvenienza = itemdaaggiornare.IdTributi;
                    UtilizzoDaTributo.Importo = itemdaaggiornare.Importo;
                    UtilizzoDaTributo.IdUtilizzoProvenienza = itemdaaggiornare.Id;
                    UtilizzoDaTributo.swManuale = true;
                    Context.tributiutilizzo.Add(UtilizzoDaTributo);
                    // The mirror must be saved first to obtain bridator Id, then a second save stores
                    // the back-link on this usage.
                    GestioneDB.Salvadati(Context);
                    itemdaaggiornare.IdUtilizzoProvenienza = UtilizzoDaTributo.Id;
                    itemdarec.IdUtilizzoProvenienza = UtilizzoDaTributo.Id;
                    GestioneDB.Salvadati(Context);
                }

                return ret;
            }
        }

        /// <summary>
        /// Questo metodo cancella il tributo di utilizzo in partenza da Tributo se il tributo utilizzo è scelto e poi non confermato
        /// </summary>
        /// <param name="cloneutilizzo"></param>
        private void CancellaUtilizzoPrecedente(Tributi.Model.Tributiutilizzo cloneutilizzo)
        {
            // A null clone means the usage had no previous state, so there is no earlier mirror to
            // remove.
            if (cloneutilizzo == null)
                return;
            using (var Context = new LibreriaDBContext())
            {
                // The mirror is found by bridator back-link to the edited usage, so it is removed even
                // though bridator own Id is never known to the caller.
                var utilizzodacanc = Context.tributiutilizzo.FirstOrDefault(z => z.IdUtilizzoProvenienza == cloneutilizzo.Id);
                if (utilizzodacanc != null)
                {
                    Context.Remove(utilizzodacanc);
                    GestioneDB.Salvadati(Context);
                }
            }

        }

        /// <summary>
        /// The order matters. First this usage's link to its mirror is cleared and saved, then the
        /// mirror is removed through its back-link, and only then the usage itself. When the usage
        /// is not found, nothing is deleted and true is returned.
        /// </summary>
        public bool CancellaUtilizzo(Tributi.Model.Tributiutilizzo itemdacanc)
        {
            bool ret = true;
            using (var Context = new LibreriaDBContext())
            {
                tributiutilizzo cancitem = Context.tributiutilizzo.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    cancitem.IdUtilizzoProvenienza = null;
                    GestioneDB.Salvadati(Context);
                    CancellaUtilizzoPrecedente(itemdacanc);
                    Context.Remove(cancitem);
                    ret = GestioneDB.Salvadati(Context);
                }
            }
            return ret;

        }

        /// <summary>
        /// Returns candidate source items for a usage of the given provenienza. PrendiAltroTributo
        /// drops items that are already fully used and hides the mirror of the usage being edited.
        /// An unlisted provenienza returns an empty list, and the result uses the same sort as
        /// CaricaTributi.
        /// </summary>
        internal ObservableCollection<Tributi.Model.Tributi> CaricaAltriTributi(Tributi.Model.Tributi itemcorrente, string provenienza, Tributi.Model.Tributiutilizzo utilizzocorrente)
        {
            ObservableCollection<Tributi.Model.Tributi> list = new ObservableCollection<Tributi.Model.Tributi>();
            using (var Context = new LibreriaDBContext())
            {
                switch (provenienza)
                {
                    // CI: same company, year and code, earlier months of the same year only,
                    // non-debit rows, excluding the current item.
                    case "CI":
                        foreach (var tributo in Context.tributi.Include("tributiutilizzo").Include("tributiutilizzo.deleghe")
                    .Include("tributiutilizzo.tributi_IdTributoProvenienza")
                    .Where(x => x.IdAzienda == itemcorrente.IdAzienda && x.Anno == itemcorrente.Anno
                    && x.Codice == itemcorrente.Codice && x.Mese < itemcorrente.Mese
                    && x.Id != itemcorrente.Id && x.TipoImporto != "D"))
                        {
                            PrendiAltroTributo(list, tributo, utilizzocorrente);
                        }
                        break;
                    // AC: any non-debit row of the company up to and including the current period,
                    // of any code or type. For a current period of 2023/03, 2022/12 and 2023/03
                    // are included and 2023/04 is not.
                    case "AC":
                        foreach (var tributo in Context.tributi.Include("tributiutilizzo").Include("tributiutilizzo.deleghe")
                    .Include("tributiutilizzo.tributi_IdTributoProvenienza")
                    .Where(x => x.IdAzienda == itemcorrente.IdAzienda && (x.Anno < itemcorrente.Anno || (x.Anno == itemcorrente.Anno && x.Mese <= itemcorrente.Mese))
                    && x.Id != itemcorrente.Id && x.TipoImporto != "D"))
                        {
                            PrendiAltroTributo(list, tributo, utilizzocorrente);
                        }
                        break;
                    // AD: debit rows of the same Tipo up to and including the current period,
                    // excluding the current item.
                    case "AD":
                        foreach (var tributo in Context.tributi.Include("tributiutilizzo").Include("tributiutilizzo.deleghe")
                    .Include("tributiutilizzo.tributi_IdTributoProvenienza")
                    .Where(x => x.IdAzienda == itemcorrente.IdAzienda && (x.Anno < itemcorrente.Anno || (x.Anno == itemcorrente.Anno && x.Mese <= itemcorrente.Mese))
                    && x.Tipo == itemcorrente.Tipo && x.Id != itemcorrente.Id && x.TipoImporto == "D"))
                        {
                            PrendiAltroTributo(list, tributo, utilizzocorrente);
                        }
                        break;
                    // LI: codes starting with "60" in the same year and Tipo, of any month and any
                    // TipoImporto.
                    case "LI":
                        foreach (var tributo in Context.tributi.Include("tributiutilizzo").Include("tributiutilizzo.deleghe")
                        .Include("tributiutilizzo.tributi_IdTributoProvenienza")
                        .Where(x => x.IdAzienda == itemcorrente.IdAzienda
                        && x.Codice.StartsWith("60")
                        && x.Anno == itemcorrente.Anno
                        && x.Tipo == itemcorrente.Tipo
                        && x.Id != itemcorrente.Id))
                        {
                            PrendiAltroTributo(list, tributo, utilizzocorrente);
                        }
                        break;
                }
            }
            ObservableCollection<Tributi.Model.Tributi> output = new ObservableCollection<Tributi.Model.Tributi>(list
                .OrderBy(o => o.Tipo).ThenBy(o1 => o1.Codice).ThenBy(o3 => o3.Matricola).ThenBy(o2 => o2.Mese));
            return output;
        }

        private void PrendiAltroTributo(ObservableCollection<Tributi.Model.Tributi> listatributi,
            tributi item, Tributi.Model.Tributiutilizzo utilizzocorrente)
        {
            // An item is offered only while the total of its usages is below Importo. With Importo
            // 500, usages of 450 keep it and usages of 500 drop it. An item with no usage
            // collection is always kept.
            if (item.tributiutilizzo == null || item.tributiutilizzo.Select(s => s.Importo).Sum() < item.Importo)
            {
                Tributi.Model.Tributi altrotributo = PrendiTributo(item);
                // Non devo mostrare il crediti che sto utilizzando
                if (utilizzocorrente.Id != 0)
                {
                    // The mirror created for the usage being edited is removed only from the
                    // returned model's Utilizzi, not from the database. The residual test above
                    // still counts it.
                    Tributi.Model.Tributiutilizzo utilizzoesistente = altrotributo.Utilizzi.
                    FirstOrDefault(x => x.IdUtilizzoProvenienza == utilizzocorrente.Id);
                    if (utilizzoesistente != null)
                        altrotributo.Utilizzi.Remove(utilizzoesistente);
                }
                listatributi.Add(altrotributo);
            }
        }

        /// <summary>
        /// Converts an entity into a model with a display reference "MM/YYYY Codice [Sede]
        /// [Matricola]". For example, Mese 3, Anno 2023, Codice "1001", no sede and Matricola "X1"
        /// give "03/2023 1001 X1".
        /// </summary>
        private Tributi.Model.Tributi PrendiTributo(tributi item)
        {
            Tributi.Model.Tributi tributo = new Tributi.Model.Tributi();
            GestioneDB.CopiaProprieta(item, tributo);
            string meseinizio = tributo.Mese.ToString("00");
            string riferimentotributo = meseinizio + "/" + tributo.Anno.ToString("0000");
            riferimentotributo += " " + item.Codice;
            if (!string.IsNullOrEmpty(item.SedeRegione))
                riferimentotributo += " " + item.SedeRegione;
            if (!string.IsNullOrEmpty(item.Matricola))
                riferimentotributo += " " + item.Matricola;
            tributo.RiferimentoTributo = riferimentotributo;
            if (item.tributiutilizzo != null)
            {
                // Utilizzi is rebuilt from the entity's usages so that each copy can carry its own
                // RiferimentoDelega and RiferimentoTributo.
                tributo.Utilizzi = new ObservableCollection<Tributi.Model.Tributiutilizzo>();
                foreach (var itemutilizzo in item.tributiutilizzo)
                {
                    Tributi.Model.Tributiutilizzo itemnew = new Tributi.Model.Tributiutilizzo();
                    GestioneDB.CopiaProprieta(itemutilizzo, itemnew);
                    if (itemutilizzo.deleghe != null)
                    {
                        // The delega reference has the form "MM/YYYY Numero", for example "07/2023
                        // 4".
                        string riferimento = itemutilizzo.deleghe.Mese.ToString("00") + "/" + itemutilizzo.deleghe.Anno.ToString("0000");
                        riferimento += " " + itemutilizzo.deleghe.Numero.ToString();
                        itemnew.RiferimentoDelega = riferimento;
                    }
                    // The guard tests the linked usage, but the text is built from the source item
                    // navigation (tributi_IdTributoProvenienza). CaricaTributi and
                    // CaricaAltriTributi include that navigation in their queries.
                    if (itemutilizzo.tributiutilizzo_IdUtilizzoProvenienza != null)
                    {
                        string riferimentoutilizzo = itemutilizzo.tributi_IdTributoProvenienza.Mese.ToString("00") + "/" +
                            itemutilizzo.tributi_IdTributoProvenienza.Anno.ToString("0000");
                        riferimentoutilizzo += " " + itemutilizzo.tributi_IdTributoProvenienza.Codice;
                        if (!string.IsNullOrEmpty(itemutilizzo.tributi_IdTributoProvenienza.SedeRegione))
                            riferimentoutilizzo += " " + itemutilizzo.tributi_IdTributoProvenienza.SedeRegione;
                        if (!string.IsNullOrEmpty(itemutilizzo.tributi_IdTributoProvenienza.Matricola))
                            riferimentoutilizzo += " " + itemutilizzo.tributi_IdTributoProvenienza.Matricola;
                        itemnew.RiferimentoTributo = riferimentoutilizzo;
                    }
                    tributo.Utilizzi.Add(itemnew);
                }
            }
            return tributo;
        }

        /// <summary>
        /// Returns sedienti rows with CodiceEnte "01" as code and description pairs, sorted by
        /// description.
        /// </summary>
        internal ObservableCollection<Tabelle> CaricaSediInps()
        {
            ObservableCollection<Tabelle> list = new ObservableCollection<Tabelle>();
            using (var Context = new LibreriaFilesContext())
            {
                foreach (var item in Context.sedienti.Where(x => x.CodiceEnte == "01"))
                {
                    Tabelle tabtemp = new Tabelle();
                    tabtemp.Codice = item.Codice;
                    tabtemp.Descrizione = item.Descrizione;
                    list.Add(tabtemp);
                }
            }
            ObservableCollection<Tabelle> output = new ObservableCollection<Tabelle>(list
               .OrderBy(o => o.Descrizione));
            return output;
        }

        /// <summary>
        /// Same as CaricaSediInps, but for CodiceEnte "02".
        /// </summary>
        internal ObservableCollection<Tabelle> CaricaSediInail()
        {
            ObservableCollection<Tabelle> list = new ObservableCollection<Tabelle>();
            using (var Context = new LibreriaFilesContext())
            {
                foreach (var item in Context.sedienti.Where(x => x.CodiceEnte == "02"))
                {
                    Tabelle tabtemp = new Tabelle();
                    tabtemp.Codice = item.Codice;
                    tabtemp.Descrizione = item.Descrizione;
                    list.Add(tabtemp);
                }
            }
            ObservableCollection<Tabelle> output = new ObservableCollection<Tabelle>(list
               .OrderBy(o => o.Descrizione));
            return output;
        }

        /// <summary>
        /// Each region's CodiceErario becomes a two-digit code (7 becomes "07"), and the list is
        /// sorted by description.
        /// </summary>
        internal ObservableCollection<Tabelle> CaricaRegioni()
        {
            ObservableCollection<Regioni> listaregioni = RicercaComuneProvider.ListaRegioni;
            ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
            foreach (Regioni Regionetmp in listaregioni)
            {
                Libreria.GestioneTabelle.Tabelle tabtemp = new Libreria.GestioneTabelle.Tabelle();
                tabtemp.Codice = Regionetmp.CodiceErario.ToString("00");
                tabtemp.Descrizione = Regionetmp.Descrizione;
                lista.Add(tabtemp);
            }
            ObservableCollection<Tabelle> output = new ObservableCollection<Tabelle>(lista
               .OrderBy(o => o.Descrizione));
            return output;
        }



        /// <summary>
        /// Returns debit rows of the company whose Tipo equals sezione and whose Importo minus
        /// usages is still positive, each with Importo replaced by that residue. For example,
        /// Importo 300 with usages of 120 is returned with 180. The result is sorted by Codice.
        /// </summary>
        internal ObservableCollection<Tributi.Model.Tributi> CaricaTributiResidui(int idazienda, string sezione)
        {
            ObservableCollection<Tabf24> tabf24s = CaricaCodiciF24();
            ObservableCollection<Tributi.Model.Tributi> output = new ObservableCollection<Tributi.Model.Tributi>();
            using (var Context = new LibreriaDBContext())
            {
                foreach (var tributo in Context.tributi.Include("tributiutilizzo")
                        .Where(x => x.IdAzienda == idazienda && x.Tipo == sezione && x.TipoImporto == "D"))
                {

                    bool flag = true;
                    decimal credito = tributo.Importo;
                    if (tributo.tributiutilizzo != null)
                        credito -= tributo.tributiutilizzo.Select(z => z.Importo).Sum();
                    if (credito > 0)
                    {
                        if (flag)
                        {
                            // The Tipo values from the Ente mapping set Ente, and every one except
                            // AE is rewritten to "AE". These changes are made on tracked entities,
                            // but this method never saves, so they reach only the returned copies.
                            if (tributo.Tipo == "AE")
                            {
                                tributo.Ente = 1;
                            }
                            if (tributo.Tipo == "AI")
                            {
                                tributo.Tipo = "AE";
                                tributo.Ente = 2;
                            }
                            if (tributo.Tipo == "AP")
                            {
                                tributo.Tipo = "AE";
                                tributo.Ente = 3;
                            }
                            if (tributo.Tipo == "TA")
                            {
                                tributo.Tipo = "AE";
                                tributo.Ente = 4;
                            }
                            if (tributo.Tipo == "CL")
                            {
                                tributo.Tipo = "AE";
                                tributo.Ente = 5;
                            }
                            if (tributo.Tipo == "EN")
                            {
                                tributo.Tipo = "AE";
                                tributo.Ente = 6;
                            }
                            if (tributo.Tipo == "RP")
                            {
                                tributo.Tipo = "AE";
                                tributo.Ente = 10;
                            }

                            Tributi.Model.Tributi tributonew = new Model.Tributi();
                            GestioneDB.CopiaProprieta(tributo, tributonew);
                            // The copy carries the residue, not the original Importo.
                            tributonew.Importo = credito;
                            output.Add(tributonew);
                        }
                    }
                }
            }
            ObservableCollection<Tributi.Model.Tributi> output2 = new ObservableCollection<Tributi.Model.Tributi>(output
               .OrderBy(o => o.Codice));
            return output2;
        }

        /// <summary>
        /// Registers a settlement for TributoRavvedimento. A new item with Provenienza "R" is saved
        /// in the settlement period, an "RV" usage credits the original item, and optional separate
        /// interest and penalty items point to the new item through IdProvenienza. The results of
        /// the saves are not checked.
        /// </summary>
        internal void RegistraRavvedimento(TributiVVM tributiVVM)
        {
            using (var Context = new LibreriaDBContext())
            {
                Tributi.Model.Tributi tributotmp = tributiVVM.TributoRavvedimento.Clone() as Tributi.Model.Tributi;
                tributotmp.Id = 0;
                tributotmp.Mese = tributiVVM.MeseRavvedimento;
                tributotmp.Anno = tributiVVM.AnnoRavvedimento;
                tributotmp.Importo = tributiVVM.ImportoRavvedimento;
                // Interest and penalty without their own code are added to the main amount. For
                // example, amount 1000, interest 12 without a code and penalty 30 with a code give
                // a main item of 1012 and a separate penalty item of 30.
                if (string.IsNullOrEmpty(tributiVVM.CodiceInteressiRavvedimento))
                    tributotmp.Importo += tributiVVM.InteressiRavvedimento;
                if (string.IsNullOrEmpty(tributiVVM.CodiceSanzioneRavvedimento))
                    tributotmp.Importo += tributiVVM.SanzioneRavvedimento;
                tributotmp.Interessi = tributiVVM.InteressiRavvedimento;
                // NumeroRate takes the month of the original item unless the original already
                // carries bridator own NumeroRate, which then wins.
                tributotmp.NumeroRate = tributiVVM.TributoRavvedimento.Mese;
                if (tributiVVM.TributoRavvedimento.NumeroRate != null)
                    tributotmp.NumeroRate = tributiVVM.TributoRavvedimento.NumeroRate;
                tributi nuovotributo = new tributi();
                GestioneDB.CopiaProprieta(tributotmp, nuovotributo);
                nuovotributo.Provenienza = "R";
                // Code "DM10" is stored as "RC01", with PeriodoA set equal to PeriodoDa.
                if (tributotmp.Codice == "DM10")
                {
                    nuovotributo.Codice = "RC01";
                    nuovotributo.PeriodoA = tributotmp.PeriodoDa;
                }
                Context.tributi.Add(nuovotributo);
                // The first save must happen here, because the new Id is needed by the usage and
                // by the linked interest and penalty items.
                GestioneDB.Salvadati(Context);
                tributotmp.Id = nuovotributo.Id;
                // ACCREDITO TRIBUTO ORIGINE
                tributiutilizzo nuovoutilizzo = new tributiutilizzo();
                nuovoutilizzo.IdTributi = tributiVVM.TributoRavvedimento.Id;
                // The credit on the original covers only ImportoRavvedimento, never the interest
                // or the penalty.
                nuovoutilizzo.Importo = tributiVVM.ImportoRavvedimento;
                nuovoutilizzo.Provenienza = "RV";
                nuovoutilizzo.IdTributoProvenienza = tributotmp.Id;
                Context.tributiutilizzo.Add(nuovoutilizzo);
                GestioneDB.Salvadati(Context);
                //INTERESSI
                if (!string.IsNullOrEmpty(tributiVVM.CodiceInteressiRavvedimento))
                {
                    Tributi.Model.Tributi tributonuovo = tributotmp.Clone() as Tributi.Model.Tributi;
                    tributonuovo.Id = 0;
                    // First throws if the interest code is missing from ListaCodiciF24 or bridator Tipo
                    // has no match in ListaTipiTributo. The item's Tipo comes from the F24 code
                    // table, not from the original item.
                    Tabf24 tabf24 = tributiVVM.ListaCodiciF24.First(x => x.Codice == tributiVVM.CodiceInteressiRavvedimento);
                    tributonuovo.Tipo = tributiVVM.ListaTipiTributo.First(x=>x.Id==tabf24.Tipo).Codice;
                    // SedeRegione is kept only when the type is "EL" or "R", and cleared
                    // otherwise.
                    if (tributonuovo.Tipo != "EL" && tributonuovo.Tipo != "R")
                        tributonuovo.SedeRegione = string.Empty;
                    tributonuovo.Codice = tributiVVM.CodiceInteressiRavvedimento;
                    tributonuovo.Importo = tributiVVM.InteressiRavvedimento;
                    tributonuovo.IdProvenienza = tributotmp.Id;
                    // NumeroRate, inherited from the main item, is kept only when the F24 code has
                    // swMeseRiferimento set to true.
                    if (tabf24.swMeseRiferimento == null || tabf24.swMeseRiferimento == false)
                        tributonuovo.NumeroRate = null;
                    nuovotributo = new tributi();
                    GestioneDB.CopiaProprieta(tributonuovo, nuovotributo);
                    nuovotributo.Provenienza = "R";
                    Context.tributi.Add(nuovotributo);
                }
                //SANZIONI
                if (!string.IsNullOrEmpty(tributiVVM.CodiceSanzioneRavvedimento))
                {
                    Tributi.Model.Tributi tributonuovo = tributotmp.Clone() as Tributi.Model.Tributi;
                    tributonuovo.Id = 0;
                    // Same lookup rules as for interest: First throws if the penalty code or bridator
                    // type is not found.
                    Tabf24 tabf24 = tributiVVM.ListaCodiciF24.First(x => x.Codice == tributiVVM.CodiceSanzioneRavvedimento);
                    tributonuovo.Tipo = tributiVVM.ListaTipiTributo.First(x => x.Id == tabf24.Tipo).Codice;
                    if (tributonuovo.Tipo != "EL" && tributonuovo.Tipo != "R")
                        tributonuovo.SedeRegione = string.Empty;
                    tributonuovo.Codice = tributiVVM.CodiceSanzioneRavvedimento;
                    tributonuovo.Importo = tributiVVM.SanzioneRavvedimento;
                    tributonuovo.IdProvenienza = tributotmp.Id;
                    if (tabf24.swMeseRiferimento == null || tabf24.swMeseRiferimento == false)
                        tributonuovo.NumeroRate = null;
                    nuovotributo = new tributi();
                    GestioneDB.CopiaProprieta(tributonuovo, nuovotributo);
                    nuovotributo.Provenienza = "R";
                    Context.tributi.Add(nuovotributo);
                }
                // The interest and penalty items are stored together in this final save.
                GestioneDB.Salvadati(Context);
            }
        }

        /// <summary>
        /// Builds unsaved model items for the given anno and mese from two sources for annorate and
        /// meserate. It then drops every item for which a matching row of 2020, month 8, already
        /// holds a non-zero RateCovid. The result is sorted by CodiceAzienda and then PeriodoDa.
        /// </summary>
        internal ObservableCollection<Tributi.Model.Tributi> CaricaTributiSospesiCovid(int anno, int mese, int annorate, int meserate)
        {
            ObservableCollection<Tributi.Model.Tributi> output = new ObservableCollection<Tributi.Model.Tributi>();
            using (var Context = new LibreriaDBContext())
            {
                foreach (var lista in Context.uniemenstag
                    .Include(i => i.uniemensazienda).Include(i => i.uniemensazienda.aziendeenti)
                    .Include(i => i.uniemensazienda.aziendeenti.aziende)
                    .Include(i => i.uniemensazienda.aziendeenti.aziende.anagrafica)
                    .Where(x => x.uniemensazienda.Anno == annorate
                        && x.uniemensazienda.Mese == meserate
                        && string.Compare(x.Causale, "N966") >= 0 && string.Compare(x.Causale, "N976") <= 0))
                {
                    Tributi.Model.Tributi aggiunta = new Tributi.Model.Tributi();
                    aggiunta.IdAzienda = lista.uniemensazienda.aziendeenti.IdAziende;
                    aggiunta.Anno = anno;
                    aggiunta.Mese = mese;
                    aggiunta.Tipo = "I";
                    aggiunta.Codice = "DSOS";
                    // SedeRegione joins the first two and last two characters of the company's
                    // Matricola, so "ABCDEFGHIJ" gives "ABIJ".
                    aggiunta.SedeRegione = lista.uniemensazienda.aziendeenti.Matricola.Substring(0, 2) +
                        lista.uniemensazienda.aziendeenti.Matricola.Substring(lista.uniemensazienda.aziendeenti.Matricola.Length - 2, 2);
                    // Matricola needs at least ten characters. For example, "1234567890" with
                    // Causale "N970" gives "1234567890N970".
                    aggiunta.Matricola = lista.uniemensazienda.aziendeenti.Matricola.Substring(0, 10) + lista.Causale;
                    // The period has the form MMYYYY, for example month 5 of 2020 gives "052020".
                    aggiunta.PeriodoDa = lista.uniemensazienda.Mese.ToString("00") + annorate.ToString("0000");
                    aggiunta.PeriodoA = lista.uniemensazienda.Mese.ToString("00") + annorate.ToString("0000");
                    aggiunta.Provenienza = "M";
                    aggiunta.TipoImporto = "D";
                    // A null Importo counts as 0. The change is made on the loaded entity, but
                    // this context is never saved.
                    if (lista.Importo == null)
                        lista.Importo = 0;
                    aggiunta.Importo = lista.Importo.Value;
                    aggiunta.CodiceAzienda = lista.uniemensazienda.aziendeenti.aziende.Codice;
                    aggiunta.RagionprineVane = lista.uniemensazienda.aziendeenti.aziende.anagrafica.RagionprineVane;
                    output.Add(aggiunta);
                }
                foreach (var lista in Context.uniemenscollaboratori.Include(i => i.aziende).Include(i => i.aziende.anagrafica)
                    .Where(x => x.Anno == annorate
                        && x.Mese == meserate
                        && !string.IsNullOrEmpty(x.CodCalamita)
                        && string.Compare(x.CodCalamita, "24") >= 0 && string.Compare(x.CodCalamita, "34") <= 0))
                {
                    Tributi.Model.Tributi aggiunta = new Tributi.Model.Tributi();
                    aggiunta.IdAzienda = lista.IdAzienda;
                    aggiunta.Anno = anno;
                    aggiunta.Mese = mese;
                    aggiunta.Tipo = "I";
                    aggiunta.Codice = "CXX";
                    if (lista.Aliquota < 3000)
                        aggiunta.Codice = "C10";
                    aggiunta.Matricola = lista.CodiceComune;
                    // The period year is always "2020", whatever annorate is.
                    aggiunta.PeriodoDa = lista.Mese.ToString("00") + "2020";
                    aggiunta.PeriodoA = lista.Mese.ToString("00") + "2020";
                    aggiunta.Provenienza = "M";
                    aggiunta.TipoImporto = "D";
                    // For example, Imponibile 1234.56 and Aliquota 2500 give 3086400 / 10000 =
                    // 308.64, rounded to two decimals.
                    aggiunta.Importo = Arrotonda((lista.Imponibile.Value * lista.Aliquota.Value) / 10000,2);
                    aggiunta.CodiceAzienda = lista.aziende.Codice;
                    aggiunta.RagionprineVane = lista.aziende.anagrafica.RagionprineVane;
                    output.Add(aggiunta);
                }
            }
            using (var Context = new LibreriaDBContext())
            {
                foreach (Tributi.Model.Tributi tributo in output)
                {
                    // The lookup always targets the row of 2020, month 8, whatever anno and mese
                    // are, and matches company, code, type and PeriodoDa.
                    Libreria.Model.tributi? tributocheck = Context.tributi.FirstOrDefault(x=>x.IdAzienda==tributo.IdAzienda && x.Anno == 2020
                    && x.Mese == 8 && x.Codice == tributo.Codice && x.Tipo == tributo.Tipo && x.PeriodoDa == tributo.PeriodoDa);
                    if (tributocheck!=null)
                        tributo.RateCovid = tributocheck.RateCovid;
                    else
                    {
                        // Only when no existing row is found, a four-character Matricola on a
                        // non-DSOS item is replaced by the CAP as five digits plus the first 12
                        // characters of the comune name, trimmed. For example, Cap 100 and "San
                        // Giovanni in Fiore" give "00100San Giovanni".
                        if (tributo.Codice != "DSOS")
                            if (!string.IsNullOrEmpty(tributo.Matricola) && tributo.Matricola.Length == 4)
                            {
                                var comune = RicercaComuneProvider.GetComune(tributo.Matricola);
                                if (comune != null)
                                {
                                    tributo.Matricola = comune.Cap.ToString("00000");
                                    tributo.Matricola += comune.Descrizione.PadRight(12).Substring(0, 12).Trim();
                                }
                            }
                    }
                }
            }
            // Items whose RateCovid passes IsNullOrZero are kept.
            ObservableCollection<Tributi.Model.Tributi> output2 = new ObservableCollection<Tributi.Model.Tributi> (output.Where(x=> x.RateCovid.IsNullOrZero()).OrderBy(x=>x.CodiceAzienda).ThenBy(x=>x.PeriodoDa));
            return output2;

        }

        /// <summary>
        /// Builds one print line per item in an inclusive period range, coded as Anno * 100 + Mese,
        /// so 2023/3 becomes 202303. The company, type, code and D/C filters are optional, and null
        /// or empty means all.
        /// </summary>
        internal ObservableCollection<DatoStampa> GetDatiStampa(Aziende AziendaStampa, int DaMeseStampa, int DaAnnoStampa, int AMeseStampa,
            int AAnnoStampa, string TipoTributoStampa, string TributoStampa, string filtrodc)
        {
            ObservableCollection<DatoStampa> listastampa = new ObservableCollection<DatoStampa>();
            int periodoinizio = DaAnnoStampa * 100 + DaMeseStampa;
            int periodofine = AAnnoStampa * 100 + AMeseStampa;
            ObservableCollection<tributi> tabtemp;
            using (var Context = new LibreriaDBContext())
            {
                var queryTr = from tributi in Context.tributi.Include(i => i.aziende).Include(i => i.aziende.anagrafica).Include(i=>i.tributiutilizzo)
                              where tributi.Anno * 100 + tributi.Mese >= periodoinizio && tributi.Anno * 100 + tributi.Mese <= periodofine
                              select tributi;
                if (AziendaStampa != null)
                    queryTr = queryTr.Where(x => x.IdAzienda == AziendaStampa.Id);
                if (!string.IsNullOrEmpty(TipoTributoStampa))
                    queryTr = queryTr.Where(x => x.Tipo == TipoTributoStampa);
                if (!string.IsNullOrEmpty(TributoStampa))
                    queryTr = queryTr.Where(x => x.Codice == TributoStampa);
                if (!string.IsNullOrEmpty(filtrodc))
                    queryTr = queryTr.Where(x => x.TipoImporto == filtrodc);
                // The filters are composed on the query, so they all run in the database before
                // the rows are materialized.
                tabtemp = new ObservableCollection<tributi>(queryTr);

                foreach (var item in tabtemp)
                {
                    DatoStampa aggiuntatrib = new DatoStampa();
                    aggiuntatrib.Anno = item.Anno;
                    aggiuntatrib.Importo = item.Importo;
                    if (item.SedeRegione == null)
                    {
                        // SedeRegione is changed on the tracked entity only to build the label,
                        // and the context is never saved.
                        item.SedeRegione = string.Empty;
                    }
                    if (item.SedeRegione != string.Empty)
                    {
                        item.SedeRegione += "/";
                    }
                    // The label is the sede followed by "/", right-aligned in six characters, then
                    // the code. "0701" gives " 0701/" plus the code, and an empty sede gives six
                    // spaces.
                    aggiuntatrib.Tributo = item.SedeRegione.PadLeft(6) + item.Codice;
                    aggiuntatrib.Mese = item.Mese;
                    aggiuntatrib.PeriodoA = item.PeriodoA;
                    aggiuntatrib.PeriodoDa = item.PeriodoDa;
                    aggiuntatrib.RagionprineVane = item.aziende.anagrafica.RagionprineVane;
                    // Usages with Provenienza "UD" go to Utilizzato, and all other usages go to
                    // AltroUtilizzo.
                    aggiuntatrib.Utilizzato = item.tributiutilizzo.Where(x => x.Provenienza == "UD").Select(x => x.Importo).Sum();
                    aggiuntatrib.AltroUtilizzo = item.tributiutilizzo.Where(x => x.Provenienza != "UD").Select(x => x.Importo).Sum();
                    aggiuntatrib.Tipo = item.Tipo;
                    aggiuntatrib.TipoImporto = item.TipoImporto;
                    aggiuntatrib.Matricola = item.Matricola;
                    listastampa.Add(aggiuntatrib);
                }
            }
            return listastampa;
        }

        /// <summary>
        /// Builds detail print lines. The period range is queried in the database together with the
        /// company name, and the other optional filters run in memory on the list. An item without
        /// usages gives one line with Utilizzato null. An item with usages gives one line keyed by
        /// IdTributo and its own code, which accumulates the usage amounts.
        /// </summary>
        internal ObservableCollection<DettaglioStampa> GetDatiDettaglioTributi(Aziende AziendaStampa, int DaMeseStampa, int DaAnnoStampa, int AMeseStampa, int AAnnoStampa, string TipoTributoStampa, string TributoStampa, string filtrodc)
        {
            ObservableCollection<DettaglioStampa> listadati = new ObservableCollection<DettaglioStampa>();

            int periodoinizio = DaAnnoStampa * 100 + DaMeseStampa;
            int periodofine = AAnnoStampa * 100 + AMeseStampa;
            using (var Context = new LibreriaDBContext())
            {
                var tabtemp = (from tributi in Context.tributi.Include(i => i.tributiutilizzo)
                              where tributi.Anno * 100 + tributi.Mese >= periodoinizio && tributi.Anno * 100 + tributi.Mese <= periodofine
                              select new { tributi, tributi.aziende.anagrafica.RagionprineVane }).ToList();
                if (AziendaStampa != null)
                    tabtemp = tabtemp.Where(x => x.tributi.IdAzienda == AziendaStampa.Id).ToList();
                if (!string.IsNullOrEmpty(TipoTributoStampa))
                    tabtemp = tabtemp.Where(x => x.tributi.Tipo == TipoTributoStampa).ToList();
                if (!string.IsNullOrEmpty(TributoStampa))
                    tabtemp = tabtemp.Where(x => x.tributi.Codice == TributoStampa).ToList();
                if (!string.IsNullOrEmpty(filtrodc))
                    tabtemp = tabtemp.Where(x => x.tributi.TipoImporto == filtrodc).ToList();
                foreach (var varitem in tabtemp)
                {

                    ObservableCollection<Libreria.Model.tributiutilizzo> tributiutilizzo = new ObservableCollection<Libreria.Model.tributiutilizzo>(varitem.tributi.tributiutilizzo);
                    // An item without usages gets a single line, and looking up its Id first
                    // prevents a second line for the same item.
                    if (tributiutilizzo == null || tributiutilizzo.Count() == 0)
                    {
                        DettaglioStampa aggiunta = listadati.FirstOrDefault(x => x.IdTributo == varitem.tributi.Id);
                        if (aggiunta == null)
                        {
                            aggiunta = new DettaglioStampa();
                            aggiunta.IdTributo = varitem.tributi.Id;
                            aggiunta.Anno = varitem.tributi.Anno;
                            aggiunta.Importo = varitem.tributi.Importo;
                            if (varitem.tributi.SedeRegione == null)
                            {
                                varitem.tributi.SedeRegione = string.Empty;
                            }
                            if (varitem.tributi.SedeRegione != string.Empty)
                            {
                                varitem.tributi.SedeRegione += "/";
                            }
                            aggiunta.Tributo = varitem.tributi.SedeRegione.PadLeft(6) + varitem.tributi.Codice;
                            aggiunta.Mese = varitem.tributi.Mese;
                            aggiunta.PeriodoA = varitem.tributi.PeriodoA;
                            aggiunta.PeriodoDa = varitem.tributi.PeriodoDa;
                            aggiunta.RagionprineVane = varitem.RagionprineVane;
                            aggiunta.Utilizzato = null;
                            aggiunta.Tipo = varitem.tributi.Tipo;
                            aggiunta.TipoImporto = varitem.tributi.TipoImporto;
                            listadati.Add(aggiunta);
                        }

                    }
                    else
                    {
                        foreach (var item in tributiutilizzo)
                        {
                            // DescrizioneUtilizzo is always the item's own code, so all usages of
                            // one item fall into the same line. For example, usages of 40 and 60
                            // give one line with Utilizzato 100, and ImportoUtilizzo is increased
                            // by 40 and then by 60.
                            DettaglioStampa aggiunta = listadati.FirstOrDefault(x => x.IdTributo == varitem.tributi.Id && x.DescrizioneUtilizzo == varitem.tributi.Codice);
                            if (aggiunta == null)
                            {
                                aggiunta = new DettaglioStampa();
                                aggiunta.IdTributo = varitem.tributi.Id;
                                aggiunta.Anno = varitem.tributi.Anno;
                                aggiunta.Importo = varitem.tributi.Importo;
                                if (varitem.tributi.SedeRegione == null)
                                {
                                    varitem.tributi.SedeRegione = string.Empty;
                                }
                                if (varitem.tributi.SedeRegione != string.Empty)
                                {
                                    varitem.tributi.SedeRegione += "/";
                                }
                                // The code here comes from the usage's navigation to bridator owning
                                // item. This navigation is not explicitly included, so it depends
                                // on it being populated in this context.
                                aggiunta.Tributo = varitem.tributi.SedeRegione.PadLeft(6) + item.tributi.Codice;
                                aggiunta.Mese = varitem.tributi.Mese;
                                aggiunta.PeriodoA = varitem.tributi.PeriodoA;
                                aggiunta.PeriodoDa = varitem.tributi.PeriodoDa;
                                aggiunta.RagionprineVane = varitem.RagionprineVane;
                                aggiunta.Tipo = varitem.tributi.Tipo;
                                aggiunta.TipoImporto = varitem.tributi.TipoImporto;
                                // Utilizzato is the total of all the item's usages and is set
                                // once, when the line is created.
                                aggiunta.Utilizzato = tributiutilizzo.Sum(x => x.Importo);
                                aggiunta.DescrizioneUtilizzo = varitem.tributi.Codice;
                                listadati.Add(aggiunta);
                            }
                            aggiunta.ImportoUtilizzo+=item.Importo;

                        }
                    }
                }
                return new ObservableCollection<DettaglioStampa>(listadati.Distinct());
            }
        }

        /// <summary>
        /// Duplica tributo in caso di dichiarazione in anno diverso da quello dell'esposizione del tributo
        /// </summary>
        /// <param name="listaduplicazione"></param>
        internal void Duplica(ObservableCollection<Tributi.Model.Tributi> listaduplicazione)
        {
            // Every model is inserted as a new row with Ente derived from Tipo. All rows are saved
            // in one save, and the generated Ids are not written back to the models.
            using (var Context = new LibreriaDBContext())
            {
                foreach (var item in listaduplicazione)
                {
                    tributi nuovotributo = new tributi();
                    GestioneDB.CopiaProprieta(item, nuovotributo);
                    switch (nuovotributo.Tipo)
                    {
                        case "AE":
                            nuovotributo.Ente = 1;
                            break;
                        case "AI":
                            nuovotributo.Ente = 2;
                            break;
                        case "AP":
                            nuovotributo.Ente = 3;
                            break;
                        case "TA":
                            nuovotributo.Ente = 4;
                            break;
                        case "CL":
                            nuovotributo.Ente = 5;
                            break;
                        case "EN":
                            nuovotributo.Ente = 6;
                            break;
                        case "RP":
                            nuovotributo.Ente = 10;
                            break;
                    }
                    Context.tributi.Add(nuovotributo);
                }
                GestioneDB.Salvadati(Context);
            }
        }
    }
}
