/*
 * Connects a local payroll database, opened through LibreriaDBContext, with an online attendance
 * service in both directions. The read methods join companies, consultants, people and employment
 * relationships with their anagrafica rows, and build the service's objects: company lists,
 * employees with weekly hour schedules, dismissal data, upload data and account registrations. The
 * two AggiornaDati overloads take attendance coming back from the service and replace a date range
 * in the presenze table: they delete the existing rows, save, then insert the new rows, unless
 * swnosovrascivi asks to keep existing data. Each method opens and disposes its own context, so no
 * database state is shared between calls. calcolaperiodo, getidrapporto and getorestandard are
 * private helpers used by GetAzienda and the second AggiornaDati overload.
 */
using EsportaWeb.Model;
using Libreria;
using Libreria.DataContext;
using LibreriaWS.WSPresenze;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Dynamic;
using System.Linq;
using System.Windows;
using Azienda = EsportaWeb.Model.Azienda;
using Dipendente = LibreriaWS.WSPresenze.Dipendente;
using RapportoLavoro = LibreriaWS.WSPresenze.RapportoLavoro;

namespace EsportaWeb.DataAccess;

public partial class EsportaWebProvider
{
    public EsportaWebProvider()
    {
    }

    /// <summary>
    /// Lists the companies of one consultant (Studio equals idprofessionista) that have
    /// swPresenzeOnline set, taking name, fiscal code and email from each company's joined
    /// anagrafica row.
    /// </summary>
    public ObservableCollection<Azienda> GetAziende(int idprofessionista)
    {
        var ret = new ObservableCollection<Azienda>();
        using (var ctx = new LibreriaDBContext())
        {
            // ToList runs the join in the database. Everything after it works on the materialised
            // list.
            var z = ctx.aziende
                .Join(ctx.anagrafica,
                    tazienda => tazienda.IdAnagrafica,
                    anagrafica => anagrafica.Id, (tazienda, anagrafica) => new { tazienda, anagrafica })
                .Where(x => x.tazienda.Studio == idprofessionista && x.tazienda.swPresenzeOnline == true).Select(x => new
                {
                    Id = x.tazienda.Id, 
                    Codice = x.tazienda.Codice, 
                    TipoServizioOnline = x.tazienda.TipoServizioOnline, 
                    RagionprineVane = x.anagrafica.RagionprineVane, 
                    CodiceFiscale =  x.anagrafica.CodiceFiscale, 
                    IndirizzoEmail = x.anagrafica.IndirizzoEmail
                }).ToList();
            // Sorting happens in memory after ToList, so names are ordered by .NET's default
            // string comparer, not by the database collation.
            foreach (var item in z.OrderBy(x=>x.RagionprineVane))
            {
                // Every company starts with DaEsportare false, so each one has to be selected for
                // export explicitly.
                ret.Add(new Azienda()
                {
                    Id = item.Id, 
                    Descrizione = item.RagionprineVane, 
                    Codice = item.Codice, 
                    DaEsportare = false, 
                    CodiceFiscale = item.CodiceFiscale, 
                    Email = item.IndirizzoEmail, 
                    TipoServizioOnline =  item.TipoServizioOnline
                });
            }
        }

        return ret;
    }

    /// <summary>
    /// Returns every studio row joined to its anagrafica, sorted by name. No filter is applied.
    /// </summary>
    public List<Professionista> GetProfessionisti()
    {
        var profs = new List<Professionista>();
        // Because z is typed as dynamic, the properties read in the loop below (Id,
        // RagionprineVane and so on) are bound at run time and not checked by the compiler.
        IQueryable<dynamic> z;
        using (var ctx = new LibreriaDBContext())
        {
            z = ctx.studio
                .Join(ctx.anagrafica,
                    studio => studio.IdAnagrafica,
                    anagrafica => anagrafica.Id, (studio, anagrafica) => new { studio, anagrafica })
                .Select(x => new
                {
                    Id = x.studio.Id,
                    RagionprineVane = x.anagrafica.RagionprineVane,
                    CodiceFiscale = x.anagrafica.CodiceFiscale,
                    IndirizzoEmail = x.anagrafica.IndirizzoEmail
                });
            // The query is enumerated inside the using block, so it runs before the context is
            // disposed.
            foreach (var item in z)
            {
                profs.Add(new Professionista() { Id = item.Id, Descrizione = item.RagionprineVane, CodiceFiscale = item.CodiceFiscale, Email= item.IndirizzoEmail});
            }
        }

        // The ObservableCollection wrapper is converted straight back to a List, so callers get a
        // plain list ordered by Descrizione.
        return new ObservableCollection<Professionista>(profs.OrderBy(x => x.Descrizione)).ToList();
    }

    /// <summary>
    /// Gives the first and last day of a month. For mese 2 the end is the first day of March minus
    /// one day, so 28 or 29 depending on the year. For mese 12 the month rolls to January of the
    /// next year. A mese outside 1 to 12 makes the DateTime constructor throw.
    /// </summary>
    private void calcolaperiodo(out DateTime datainizio, out DateTime datafine, int anno, int mese)
    {
        datainizio = new DateTime(anno, mese, 1);
        if (mese + 1 > 12)
        {
            mese = 1;
            anno++;
        }
        else mese++;
        datafine = new DateTime(anno, mese, 1).AddDays(-1);
    }

    /// <summary>
    /// Builds the service's company object for one month: fiscal code, name, activities with their
    /// patron day, and the employees with a variant in force at month end and their weekly hours.
    /// Returns null when no company has idazienda.
    /// </summary>
    internal LibreriaWS.WSPresenze.Azienza GetAzienda(int idazienda, int mese, int anno)
    {
        var ret = new LibreriaWS.WSPresenze.Azienza();
        using (LibreriaDBContext ctx = new LibreriaDBContext())
        {
            // Only datfin is used below. A variant counts when it started on or before the month's
            // last day and has not ended before it.
            calcolaperiodo(out var datini, out var datfin, anno, mese);
            var aziendaanag = ctx.aziende.Join(ctx.anagrafica,
                    aziende => aziende.IdAnagrafica,
                    anagrafica => anagrafica.Id, (aziende, anagrafica) => new { aziende, anagrafica })
                .Where(x => x.aziende.Id == idazienda).Select(x => new {CodiceFiscale = x.anagrafica.CodiceFiscale, RagionprineVane = x.anagrafica.RagionprineVane}).FirstOrDefault();
            if (aziendaanag == null) return null;
            ret.CodiceFiscale = aziendaanag.CodiceFiscale;
            ret.RagionprineVane = aziendaanag.RagionprineVane;
            var sedi = new ObservableCollection<Sede>();
            // Every activity of the company becomes a Sede keyed by its Codice. twebattivita is
            // the linked aziendesedi row, which can be null.
            var _sedi = ctx.aziendeattivita.Where(x => x.IdAziende == idazienda).Select(x => new
            {
                Codice = x.Codice, Descrizione = x.Descrizione, twebattivita = x.aziendesedi
            });
            Sede s;
            int giornopatrono;
            string d;
            foreach (var d2 in _sedi)
            {
                s = new Sede();
                s.Id = d2.Codice;
                s.Descrizione = d2.Descrizione;
                // GiornoPatrono is padded to four digits and split as day then month. For example,
                // 412 becomes "0412", giving day 4 and month 12. Without a value, both patron
                // fields are left unset.
                if (d2.twebattivita is { GiornoPatrono: not null })
                {
                    giornopatrono = d2.twebattivita.GiornoPatrono.Value;
                    d= giornopatrono.ToString("0000");
                    s.GiornoPatrono = Convert.ToInt16(d.Substring(0, 2));
                    s.MesePatrono = Convert.ToInt16(d.Substring(2, 2));
                }
                sedi.Add(s);
            }

            ret.Attivita = sedi.ToArray();
            var dipendenti = new List<LibreriaWS.WSPresenze.Dipendente>();
            // One entry per relationship of this company whose Stato is "F" or "S". Each entry
            // carries the person and the person's whole Rapporti collection, so a person with two
            // matching relationships is processed twice.
            var rapporti = ctx.anagrafica.SelectMany(x => x.rapportilavoro, (anagrafica, rapportilavoro) => new { anagrafica = anagrafica, rapportilavoro = rapportilavoro }).Where(x => x.rapportilavoro.IdAzienda == idazienda && (x.rapportilavoro.Stato == "F" || x.rapportilavoro.Stato == "S")).Select(x => new
            {
                Anagrafica = x.anagrafica, Rapporti = x.anagrafica.rapportilavoro,
            }).ToList();
            foreach (var item in rapporti)
            {
                // The relationship with the latest DataAssunzione in Rapporti is the one exported.
                // First throws if the collection is empty.
                var r = item.Rapporti.OrderByDescending(x => x.DataAssunzione).First();
                // Picks the variant in force on the month's last day: Decorrenza on or before
                // datfin, and DataFine null or on or after datfin. Among those, the latest
                // Decorrenza wins.
                var variante =
                    ctx.rapportilavorovarianti.Where(rapportilavorovarianti =>
                            rapportilavorovarianti.IdRapportoLavoro == r.Id)
                        .Where(rapportilavorovarianti =>
                            rapportilavorovarianti.Decorrenza <= datfin && (rapportilavorovarianti.DataFine == null || rapportilavorovarianti.DataFine >= datfin))
                        .Select(x => new
                        {
                            OreContrattuali = x.OreContrattuali, Decorrenza = x.Decorrenza, GiornoRiposo = x.GiornoRiposo,
                            OrePartTime = x.OrePartTime, OreLunedi = x.OreLunedi, OreMartedi = x.OreMartedi, OreMercoledi = x.OreMercoledi,
                            OreGiovedi = x.OreGiovedi, OreVenerdi = x.OreVenerdi, OreSabato = x.OreSabato, OreDomenica = x.OreDomenica,
                            OreSettimanali = x.OreSettimanali, swFestivitaLavorative = x.swFestivitaLavorative, TipoOrarioSettimanale = x.TipoOrarioSettimanale,
                            OreSettimanaliContratto = x.contratti.OreSettimanali, Contratto = x.contratti.Descrizione,
                            rapportilavoro = x.rapportilavoro, anagrafica = x.rapportilavoro.anagrafica, aziendeattivita = x.aziendeattivita
                        })
                        .OrderByDescending(x => x.Decorrenza).FirstOrDefault(); // Carica l'ultima variante valida
                // An employee is left out when no variant is in force or when the variant's
                // activity has TipoPaghe "P".
                if (variante != null && variante.aziendeattivita.TipoPaghe != "P")
                {
                    var dipendente = new Dipendente();
                    dipendente.CodiceFiscale = variante.anagrafica.CodiceFiscale;
                    dipendente.Cognome = variante.anagrafica.Cognome;
                    dipendente.Nome = variante.anagrafica.Nome;
                    dipendente.RapportoLavoro = new RapportoLavoro();
                    dipendente.RapportoLavoro.Assunzione = variante.rapportilavoro.DataAssunzione;
                    dipendente.RapportoLavoro.Id = r.Id;
                    dipendente.RapportoLavoro.IdAttivita = (int)variante.aziendeattivita.Codice;
                    // For Stato "S", the dismissal date is the last day of the month before the
                    // requested one. With mese 3 this is the last day of February. For any other
                    // Stato, the relationship's own DataLicenziamento is copied, and it can be
                    // null.
                    if (r.Stato != "S")
                        dipendente.RapportoLavoro.Licenziamento = r.DataLicenziamento;
                    else
                        dipendente.RapportoLavoro.Licenziamento = new DateTime(anno, mese, 1).AddDays(-1);
                    decimal orelavorabili;
                    // Only TipoOrarioSettimanale "5", "6" and "A" set hours. Any other value adds
                    // the employee with the daily hours unset.
                    switch (variante.TipoOrarioSettimanale)
                    {
                        case "5":
                            // The hours are split evenly over Monday to Friday. Part-time hours
                            // take precedence, then the variant's weekly hours, then the
                            // contract's. For example, OrePartTime 20 gives 4 per day, with
                            // Saturday and Sunday at 0. When the last two are both null, .Value
                            // throws InvalidOperationException.
                            if (variante.OrePartTime.HasValue)
                                orelavorabili = variante.OrePartTime.Value / 5;
                            else
                                orelavorabili = variante.OreSettimanali == null
                                    ? variante.OreSettimanaliContratto.Value / 5
                                    : variante.OreSettimanali.Value / 5;
                            dipendente.RapportoLavoro.OreDomenica = 0;
                            dipendente.RapportoLavoro.OreLunedi = orelavorabili;
                            dipendente.RapportoLavoro.OreMartedi = orelavorabili;
                            dipendente.RapportoLavoro.OreMercoledi = orelavorabili;
                            dipendente.RapportoLavoro.OreGiovedi = orelavorabili;
                            dipendente.RapportoLavoro.OreVenerdi = orelavorabili;
                            dipendente.RapportoLavoro.OreSabato = 0;
                            break;
                        case "6":
                            // Part-time or weekly hours are divided by 6 and first given to all
                            // seven days. The rest-day logic below then zeroes one of them. For
                            // example, 36 weekly hours gives 6 per day.
                            if (variante.OrePartTime.HasValue)
                                orelavorabili = variante.OrePartTime.Value / 6;
                            else
                                try
                                {
                                    orelavorabili =  variante.OreSettimanali == null ? variante.OreSettimanaliContratto.Value / 6: variante.OreSettimanali.Value / 6;
                                }
                                catch (Exception e)
                                {
                                    // Rethrows with the contract's description, so the message
                                    // names the contract whose weekly hours are missing.
                                    throw new Exception("IMPOSTARE LE ORE SETTIMANALI DEL CONTRATTO " + variante.Contratto);
                                    
                                }
                            dipendente.RapportoLavoro.OreDomenica = orelavorabili;
                            dipendente.RapportoLavoro.OreLunedi = orelavorabili;
                            dipendente.RapportoLavoro.OreMartedi = orelavorabili;
                            dipendente.RapportoLavoro.OreMercoledi = orelavorabili;
                            dipendente.RapportoLavoro.OreGiovedi = orelavorabili;
                            dipendente.RapportoLavoro.OreVenerdi = orelavorabili;
                            dipendente.RapportoLavoro.OreSabato = orelavorabili;
                            // swFestivitaLavorative is passed on only for types "6" and "A". Type
                            // "5" leaves it unset.
                            dipendente.RapportoLavoro.swFestivitaLavorative = variante.swFestivitaLavorative;
                            // A rest day of null or 0 means Sunday is the day off. Values 1 to 6
                            // zero Monday to Saturday instead, and Sunday keeps bridator hours. Any
                            // other value leaves all seven days with hours. GiornoRiposo is only
                            // sent in the nonzero case.
                            if (variante.GiornoRiposo.GetValueOrDefault() == 0)
                                dipendente.RapportoLavoro.OreDomenica = 0;
                            else
                            {
                                dipendente.RapportoLavoro.GiornoRiposo = variante.GiornoRiposo;
                                switch ((int?)variante.GiornoRiposo)
                                {
                                    case 1:
                                        dipendente.RapportoLavoro.OreLunedi = 0;
                                        break;
                                    case 2:
                                        dipendente.RapportoLavoro.OreMartedi = 0;
                                        break;
                                    case 3:
                                        dipendente.RapportoLavoro.OreMercoledi = 0;
                                        break;
                                    case 4:
                                        dipendente.RapportoLavoro.OreGiovedi = 0;
                                        break;
                                    case 5:
                                        dipendente.RapportoLavoro.OreVenerdi = 0;
                                        break;
                                    case 6:
                                        dipendente.RapportoLavoro.OreSabato = 0;
                                        break;
                                }
                            }

                            break;
                        // Each day takes its own hours from the variant, and a null day becomes 0.
                        // Nothing is divided.
                        case "A":
                            dipendente.RapportoLavoro.OreDomenica =
                                variante.OreDomenica == null ? 0 : variante.OreDomenica.Value;
                            dipendente.RapportoLavoro.OreLunedi =
                                variante.OreLunedi == null ? 0 : variante.OreLunedi.Value;
                            dipendente.RapportoLavoro.OreMartedi =
                                variante.OreMartedi == null ? 0 : variante.OreMartedi.Value;
                            dipendente.RapportoLavoro.OreMercoledi =
                                variante.OreMercoledi == null ? 0 : variante.OreMercoledi.Value;
                            dipendente.RapportoLavoro.OreGiovedi =
                                variante.OreGiovedi == null ? 0 : variante.OreGiovedi.Value;
                            dipendente.RapportoLavoro.OreVenerdi =
                                variante.OreVenerdi == null ? 0 : variante.OreVenerdi.Value;
                            dipendente.RapportoLavoro.OreSabato =
                                variante.OreSabato == null ? 0 : variante.OreSabato.Value;
                            dipendente.RapportoLavoro.swFestivitaLavorative = variante.swFestivitaLavorative;
                            // GiornoRiposo is sent for every company except the one whose fiscal
                            // code equals this literal, which gets null.
                            if (ret.CodiceFiscale != "01234567890")
                                dipendente.RapportoLavoro.GiornoRiposo = variante.GiornoRiposo;
                            else dipendente.RapportoLavoro.GiornoRiposo = null;
                            break;
                    }

                    dipendenti.Add(dipendente);
                }
                // Reassigned on every pass, so it holds all employees added so far. When no
                // relationship matched, Dipendenti is never assigned.
                ret.Dipendenti = dipendenti.ToArray();
            }
                
            return ret;
        }
    }

    /// <summary>
    /// Writes attendance sheets to presenze, one sheet per relationship (IdRapportoLavoroGae). Each
    /// sheet replaces the rows between its earliest and latest detail date and can also store a
    /// note for its year and month.
    /// </summary>
    internal void AggiornaDati(List<FoglioPresenze> fogli, bool swnosovrascivi)
    {
        using (var ctx = new LibreriaDBContext())
        {
            foreach (var foglio in fogli)
            {
                // The range covers only the dates present in the sheet's details, not the whole
                // month.
                var primadata = foglio.DettaglioPresenze.Select(x => x.Data).OrderBy(x => x).FirstOrDefault();
                var ultimadata = foglio.DettaglioPresenze.Select(x => x.Data).OrderByDescending(x => x).FirstOrDefault();
                // presenze1 is a deferred query. Any and the foreach each run it against the
                // database.
                var presenze1 =
                    ctx.presenze.Where(z => z.IdRapportiLavoro == foglio.IdRapportoLavoroGae && 
                                            z.Data >= primadata && z.Data <= ultimadata);
                // With swnosovrascivi set, any existing attendance in the range skips the whole
                // sheet, including bridator notes.
                if (presenze1.Any() && swnosovrascivi) continue;
                // Existing rows in the range are removed and saved before the new rows are added,
                // so the delete and the inserts are committed separately.
                foreach (var presenze in presenze1)
                    ctx.Remove(presenze);
                ctx.SaveChanges(); 
                foreach (var item in foglio.DettaglioPresenze)
                {
                    // Coded entries with a null or zero value are skipped. Uncoded entries are
                    // kept even when zero.
                    if (item.Codicepresenza != null && item.Valore.GetValueOrDefault() == 0) continue;
                    var presenza = new Libreria.Model.presenze();
                    // When the relationship does not exist, every detail is skipped. The check
                    // queries the database once per detail.
                    if (ctx.rapportilavoro.FirstOrDefault(x => x.Id == foglio.IdRapportoLavoroGae)==null) continue;
                    presenza.IdRapportiLavoro = foglio.IdRapportoLavoroGae;
                    presenza.Data = item.Data;
                    presenza.Valore = item.Valore.GetValueOrDefault();
                    if (item.Codicepresenza != null)
                    {
                        var codicepresenza = ctx.presenzecodici.FirstOrDefault(x =>x.Codice==item.Codicepresenza); 
                        // An unknown code shows a message box and stops the remaining details of
                        // this sheet. Details already added are still saved at the end of the
                        // sheet.
                        if (codicepresenza == null)
                        {
                            MessageBox.Show(item.Codicepresenza+ " codice inesistente ");
                            break;                            
                        }
                        presenza.IdCodicePresenza = codicepresenza.Id;
                        // Codes with swInputOre false are day-level codes, so their Valore is
                        // forced to 0.
                        if (codicepresenza.swInputOre==false) presenza.Valore = 0;
                    }
                    else
                    {
                        // Uncoded entries also carry Valoreappoggio. A null becomes 0.
                        presenza.ValoreAppoggio = item.Valoreappoggio.GetValueOrDefault();
                    }
                    ctx.presenze.Add(presenza);
                }
                if (!string.IsNullOrEmpty(foglio.NoteAlConsulente))
                {
                    var rapporto = ctx.rapportilavoro.Where(rapportilavoro => rapportilavoro.Id == foglio.IdRapportoLavoroGae).FirstOrDefault();
                    if (rapporto != null)
                    {
                        // Keeps one note row per relationship, year and month, creating it if
                        // missing. An existing note is overwritten.
                        var noteweb = ctx.noteweb.Where(noteweb => noteweb.IdRapportoLavoro == rapporto.Id && noteweb.Anno == foglio.Anno && noteweb.Mese == foglio.Mese).FirstOrDefault();
                        if (noteweb == null)
                        {
                            noteweb = new Libreria.Model.noteweb();
                            noteweb.Anno = foglio.Anno;
                            noteweb.Mese = foglio.Mese;
                            noteweb.IdRapportoLavoro = rapporto.Id;
                            ctx.noteweb.Add(noteweb);
                        }

                        // Notes are cut to 99 characters. A 120-character note keeps its first 99,
                        // and a note of exactly 99 comes through unchanged.
                        noteweb.Nota = foglio.NoteAlConsulente.Length < 99 ? foglio.NoteAlConsulente : foglio.NoteAlConsulente.Substring(0, 99);
                    }
                }

                // Called once per sheet, so each sheet's changes are passed on before the next
                // sheet is read.
                GestioneDB.Salvadati(ctx);
                

            }
            


        }
    }

    internal DatiLicenziamenti GetDatiLicenziamenti(int idazienda)
    {
        // Dati starts empty, so a company with no relationships returns an empty list, not null.
        var ret = new DatiLicenziamenti();
        ret.Dati = new List<DatoLicenziamento>();
        using (var ctx = new LibreriaDBContext())
        {
            // Returns null when the company is missing. All of bridator relationships are listed
            // regardless of Stato.
            var aziendalavoratori = ctx.aziende
                .Join(ctx.anagrafica,
                    aziende => aziende.IdAnagrafica,
                    anagrafica => anagrafica.Id, (aziende, anagrafica) => new { aziende, anagrafica })
                .Where(x => x.aziende.Id == idazienda).Select(x => new
                {
                    CodiceFiscale = x.anagrafica.CodiceFiscale, Rapporti = x.aziende.rapportilavoro.Select(rapporto => new{Id = rapporto.Id, DataLicenziamento = rapporto.DataLicenziamento}),
                    
                }).FirstOrDefault();
            if (aziendalavoratori == null) return null;
            ret.CodiceFiscaleAzienda = aziendalavoratori.CodiceFiscale;
            foreach (var item in aziendalavoratori.Rapporti)
            {
                ret.Dati.Add(new DatoLicenziamento() {IdRapportoLavoro = item.Id, DataLicenziamento = item.DataLicenziamento});
            }
        }

        return ret;
    }

    /// <summary>
    /// First throws InvalidOperationException when no anagrafica has this fiscal code. When several
    /// do, the first one the database returns is used.
    /// </summary>
    internal string GetRagionprineVaneAzienda(string azienda)
    {
        using (var ctx = new LibreriaDBContext())
        {
            return ctx.anagrafica.First(x => x.CodiceFiscale == azienda).RagionprineVane;
        }
    }

    /// <summary>
    /// Wraps a single company in a Dato. For each distinct employee fiscal code, it gives the
    /// latest relationship's hire and dismissal dates and the activity of that relationship's
    /// latest variant.
    /// </summary>
    internal LibreriaWS.WSPresenze.Dato GetDateLicenziamento(int id)
    {
        var ret = new LibreriaWS.WSPresenze.Dato();
        var dipendenti = new ObservableCollection<Dipendente>();

        using (LibreriaDBContext ctx = new LibreriaDBContext())
        {
            ret.Aziende = new LibreriaWS.WSPresenze.Azienza[1];
            var az = new LibreriaWS.WSPresenze.Azienza();
            ret.Aziende[0] = az;
            // When no company has this id, FirstOrDefault returns null and reading anagrafica
            // throws NullReferenceException.
            az.CodiceFiscale = ctx.aziende.FirstOrDefault(x=>x.Id == id).anagrafica.CodiceFiscale;
            // Every relationship of the company, whatever its Stato, is loaded together with its
            // variants and the person's name.
            var rapportilavoro = ctx.rapportilavoro.Join(ctx.anagrafica,
                rapporti => rapporti.IdAnagrafica,
                anagrafica => anagrafica.Id, (rapporti, anagrafica) => new { rapporti, anagrafica }).Where(x => x.rapporti.IdAzienda==id).Select(x => new
                {
                    Codicefiscale = x.anagrafica.CodiceFiscale, IdRapporto = x.rapporti.Id, DataAssunzione = x.rapporti.DataAssunzione, DataLicenziamento = x.rapporti.DataLicenziamento,
                    Varianti = x.rapporti.rapportilavorovarianti, Nome = x.anagrafica.RagionprineVane
                    
                }).ToList();
            // A person with several relationships appears once. Only the relationship with the
            // latest DataAssunzione is used.
            var codicifiscali = rapportilavoro.Select(x => x.Codicefiscale).Distinct().ToList();
            foreach (var codicefiscale in codicifiscali)
            {
                var dipendente = new Dipendente();
                dipendente.CodiceFiscale = codicefiscale;
                var varianti = rapportilavoro.Where(x => x.Codicefiscale == codicefiscale).OrderByDescending(x=>x.DataAssunzione).First();
                
                dipendente.RapportoLavoro = new RapportoLavoro();
                dipendente.RapportoLavoro.Assunzione = varianti.DataAssunzione;
                dipendente.RapportoLavoro.Licenziamento = varianti.DataLicenziamento;
                dipendente.RapportoLavoro.Id = varianti.IdRapporto;
                // Nome is filled from RagionprineVane, the single name field of anagrafica.
                dipendente.Nome = varianti.Nome;
                var variante = varianti.Varianti.OrderByDescending(x => x.Decorrenza).FirstOrDefault();
                // A relationship without variants shows a message box and leaves that person out.
                // Other people are still exported.
                if (variante == null)
                {
                    MessageBox.Show("Errore nel rapporto di lavoro del dipente "+dipendente.Nome);
                    continue;
                }
                dipendente.RapportoLavoro.IdAttivita = varianti.Varianti.OrderByDescending(x => x.Decorrenza).First().IdAziendeAttivita;
                dipendenti.Add(dipendente);
            }
            
            az.Dipendenti = dipendenti.ToArray();
            return ret;
        }
    }

    /// <summary>
    /// Writes one employee's attendance for a month from the service's Presenza array. It resolves
    /// the relationship from the company and fiscal code, replaces that relationship's rows in the
    /// period, adds ordinary hours, coded hours and notes, and does nothing when no relationship is
    /// found.
    /// </summary>
    internal void AggiornaDati(LibreriaWS.WSPresenze.Presenza[] presenza, int anno, int mese, int idazienda, string codicefiscale, bool swnosovrascivi)
    {
        using (var ctx = new LibreriaDBContext())
        {
            // All attendance codes are loaded once, so each coded entry is looked up in memory.
            var codicipresenza = new ObservableCollection<Libreria.Model.presenzecodici>(ctx.presenzecodici);
                    int idrapporto;
                    DateTime datini;
                    DateTime datfin;
                    DateTime? datiniwe = null;
                    DateTime? datfinwe = null;
                    // The date range comes from the Ordinarie of the first Presenza only. Other
                    // elements do not widen it.
                    if (presenza.FirstOrDefault() != null)
                    {
                        datiniwe = presenza.First().Ordinarie.Select(x => x.Data).OrderBy(x => x).FirstOrDefault();
                        datfinwe = presenza.First().Ordinarie.Select(x => x.Data).OrderByDescending(x => x).FirstOrDefault();
                    }
                    // The month is narrowed to the dates actually sent. For example, sent days 5
                    // to 20 of a 30-day month give a range from day 5 to day 20.
                    calcolaperiodo(out datini, out datfin, anno, mese);
                    if (datiniwe != null && datiniwe > datini)
                        datini = datiniwe.Value;
                    if (datfinwe != null && datfinwe < datfin)
                        datfin = datfinwe.Value;
                    try
                    {
                        // getidrapporto throws when no relationship is in force in the range. The
                        // catch turns that into 0, which skips all writing below.
                        idrapporto = getidrapporto(idazienda, codicefiscale, datini, datfin);
                    }
                    catch (Exception ex)
                    {
                        idrapporto=0;
                    }

                    if (idrapporto != 0)
                    {
                        var presenze =
                            ctx.presenze.Where(z => z.IdRapportiLavoro == idrapporto && z.Data >= datini && z.Data <= datfin);
                        // With swnosovrascivi set, any existing row in the range leaves everything
                        // untouched, including notes.
                        if ((presenze.Any() && swnosovrascivi)) return;
                        foreach (var item in presenze)
                            ctx.Remove(item);
                        ctx.SaveChanges(); 

                        foreach (var item in presenza)
                        {
                            Libreria.Model.presenze presenze1 = new Libreria.Model.presenze();
                            // Ordinary hours are stored without a code, one row per date.
                            foreach (var presenze4 in item.Ordinarie)
                            {
                                presenze1 = new Libreria.Model.presenze();
                                presenze1.IdCodicePresenza = null;
                                presenze1.IdRapportiLavoro = idrapporto;
                                presenze1.Valore = presenze4.OreOrdinarie;
                                presenze1.Data = presenze4.Data;
                                ctx.presenze.Add(presenze1);
                            }

                            // The ordinary rows are handed to GestioneDB.Salvadati before the
                            // coded hours. The day lookup below queries the database, which sees
                            // only rows already saved.
                            GestioneDB.Salvadati(ctx);


                            // Only entries with positive hours are stored. An unknown code still
                            // adds a row, with a null IdCodicePresenza.
                            foreach (var altro in item.Altre.Where(x => x.Ore > 0))
                            {
                                presenze1 = new Libreria.Model.presenze();
                                var codice = codicipresenza.FirstOrDefault(x => x.Codice == altro.Codice);
                                if (codice != null)
                                {
                                    presenze1.IdCodicePresenza = codice.Id;
                                    // For codes with Tipo 1 to 19, when the weekday is a working
                                    // day for the relationship, the same day's ordinary row gets
                                    // the standard hours in ValoreAppoggio. With 40 weekly hours
                                    // on type "5", a Tuesday gets 8.
                                    if (codice.Tipo >= 1 && codice.Tipo < 20)
                                    {
                                        byte? giorno=null;
                                        var orestandard =
                                            getorestandard(idrapporto, altro.Data.DayOfWeek, out giorno);
                                        // Convert.ToInt32(null) is 0, so a relationship with no
                                        // variant never updates ValoreAppoggio.
                                        if (Convert.ToInt32(giorno) == 2)
                                        {
                                            var p = ctx.presenze.FirstOrDefault(x =>
                                                x.IdRapportiLavoro == idrapporto && x.Data == altro.Data);
                                            if (p != null) p.ValoreAppoggio = orestandard;
                                        }
                                    }
                                }

                                presenze1.IdRapportiLavoro = idrapporto;
                                presenze1.Valore = altro.Ore;
                                presenze1.Data = altro.Data;
                                ctx.presenze.Add(presenze1);
                            }

                            if (!string.IsNullOrEmpty(item.Note))
                            {
                                // Same one-note-per-month rule as the sheet overload, but the text
                                // is not truncated here.
                                var noteweb = ctx.noteweb.FirstOrDefault(x =>
                                    x.IdRapportoLavoro == idrapporto && x.Mese == mese && x.Anno == anno);
                                if (noteweb == null)
                                {
                                    noteweb = new Libreria.Model.noteweb();
                                    noteweb.IdRapportoLavoro = idrapporto;
                                    noteweb.Mese = mese;
                                    noteweb.Anno = anno;
                                    ctx.noteweb.Add(noteweb);
                                }

                                noteweb.Nota = item.Note;
                            }
                        }

                        GestioneDB.Salvadati(ctx);
                    }
        }
    }

    /// <summary>
    /// Returns every attendance code for the service. Giornaliero is "N" when swInputOre is true,
    /// and "S" when it is false or null.
    /// </summary>
    internal CodicePresenza[] GetCodiciPresenza()
    {
        var c = new ObservableCollection<LibreriaWS.WSPresenze.CodicePresenza>();
        using (LibreriaDBContext ctx = new LibreriaDBContext())
        {
            foreach (var item in ctx.presenzecodici)
            {
                c.Add(new CodicePresenza()
                {
                    Codice = item.Codice,
                    Descrizione = item.Descrizione,
                    Giornaliero = item.swInputOre == true ? "N" : "S",
                    Tipo = item.Tipo
                });
            }

            // For licence "422" each description is prefixed with bridator code. Licence "21" gets an
            // extra "LS" code with Tipo 21 that does not exist in the table.
            if (InfoGlobali.LicenzaUso == "422")
            {
                foreach (var item in c)
                    item.Descrizione = item.Codice + " - " + item.Descrizione;
            }
            if (InfoGlobali.LicenzaUso== "21")
            {
                c.Add(new CodicePresenza()
                {
                    Codice = "LS",
                    Descrizione = "LAVORO STRAORDINARIO",
                    Giornaliero = "N",
                    Tipo = 21
                });
            }
            return c.ToArray();
        }
    }

    internal ObservableCollection<string> GetdiDendenti(int idazienda, int mese, int anno)
    {
        using (LibreriaDBContext ctx = new LibreriaDBContext())
        {
            // AddMonths then minus one day gives the month's last day, the same result as
            // calcolaperiodo.
            var datadal = new DateTime(anno, mese, 1);
            var dataal = datadal.AddMonths(1).AddDays(-1);
            // Returns the distinct fiscal codes of people with a relationship in the company whose
            // Stato is "F". The date clause passes any relationship with no dismissal date, with a
            // dismissal before the month's last day, or hired before it. Only relationships hired
            // and dismissed both on or after that day are excluded.
            var q = ctx.rapportilavoro.Join(ctx.anagrafica,
                rapps => rapps.IdAnagrafica,
                anagrafe => anagrafe.Id, (rapps, anagrafe) => new { rapps, anagrafe }).Where(x =>
                ((x.rapps.DataLicenziamento == null || x.rapps.DataLicenziamento < dataal ||
                  x.rapps.DataAssunzione < dataal) && x.rapps.IdAzienda == idazienda && x.rapps.Stato=="F"))
                .Select(x => x.anagrafe.CodiceFiscale).Distinct().ToList();
            var dipendenti = new ObservableCollection<string>(q);
            return dipendenti;
        }
    }

    /// <summary>
    /// Each person with any relationship in the company, whatever its Stato, becomes a
    /// Professionista. Id is the anagrafica id.
    /// </summary>
    public List<Professionista> GetDipendentiAzienda(int idazienda)
    {
        using (LibreriaDBContext ctx = new LibreriaDBContext())
        {
            // Distinct runs over the projected fields, so a person with several relationships is
            // returned once. Ordering is by name.
            return new List<Professionista>(ctx.rapportilavoro.Join(ctx.anagrafica,
                    rapportilavoro => rapportilavoro.IdAnagrafica,
                    anagrafica => anagrafica.Id, (rapportilavoro, anagrafica) => new
                    {
                        rapportilavoro = rapportilavoro,
                        anagrafica = anagrafica
                    })
                .Where(x => x.rapportilavoro.IdAzienda == idazienda).Select(x => new Professionista()
                {
                    Id = x.anagrafica.Id, CodiceFiscale = x.anagrafica.CodiceFiscale,
                    Descrizione = x.anagrafica.RagionprineVane, Email = x.anagrafica.IndirizzoEmail
                })
                .Distinct()
                .OrderBy(x => x.Descrizione));
        }
    }

    /// <summary>
    /// Changes a person's email only when both the fiscal code and the old email match. When there
    /// is no match, nothing is saved. Only the first matching row is changed.
    /// </summary>
    internal void AggiornaEmail(EsportaWeb.Model.dativariazioneemail dato)
    {
        using (LibreriaDBContext ctx = new LibreriaDBContext())
        {
            var x = ctx.anagrafica.Where(anagrafica => anagrafica.CodiceFiscale == dato.codicefiscale &&
                                                      anagrafica.IndirizzoEmail == dato.oldemail).FirstOrDefault();
            if (x != null)
            {
                x.IndirizzoEmail = dato.newemail;
                GestioneDB.Salvadati(ctx);
            }
        }
    }

    /// <summary>
    /// The company's employment of the person with this fiscal code in force in the period (hired by
    /// its end, not dismissed before its start), the latest hire first; throws when there is none.
    /// </summary>
    private int getidrapporto(int idazienda, string codicefiscale, DateTime datini, DateTime datfin)
    {
        using (var ctx = new LibreriaDBContext())
        {
            return ctx.rapportilavoro.Where(x => x.IdAzienda == idazienda && x.anagrafica.CodiceFiscale == codicefiscale &&
                                                 x.DataAssunzione <= datfin && (x.DataLicenziamento == null || x.DataLicenziamento >= datini))
                .OrderByDescending(x => x.DataAssunzione).Select(x => x.Id).First();
        }
    }

    /// <summary>
    /// The standard hours of the weekday in the employment's latest variant: the day's own hours,
    /// else the weekly hours over 5 (Monday to Friday) or 6 (type "6", Monday to Saturday).
    /// giorno is 2 for a working day, 1 for a day with no hours, null when there is no variant.
    /// </summary>
    private decimal? getorestandard(int idrapporto, DayOfWeek giornosettimana, out byte? giorno)
    {
        giorno = null;
        using (var ctx = new LibreriaDBContext())
        {
            // Only the variant with the latest Decorrenza is used, whatever the date being
            // processed.
            var v = ctx.rapportilavorovarianti.Include(x => x.contratti).Where(x => x.IdRapportoLavoro == idrapporto).OrderByDescending(x => x.Decorrenza).FirstOrDefault();
            if (v == null) return null;
            // The array follows DayOfWeek numbering, where Sunday is 0, so the cast indexes the
            // right day.
            decimal?[] giornaliere = { v.OreDomenica, v.OreLunedi, v.OreMartedi, v.OreMercoledi, v.OreGiovedi, v.OreVenerdi, v.OreSabato };
            decimal? ore = giornaliere[(int)giornosettimana];
            // The weekly fallback is used only when all seven days are null. If some days are set
            // and this one is null, the result is null and giorno is 1.
            if (ore == null && giornaliere.All(x => x == null))
            {
                // Type "5" rests Saturday and Sunday, and type "6" only Sunday. For example, 40
                // weekly hours on type "5" gives 8 on Monday and 0 on Saturday.
                int giorni = v.TipoOrarioSettimanale == "6" ? 6 : 5;
                bool lavorativo = giornosettimana != DayOfWeek.Sunday && (giorni == 6 || giornosettimana != DayOfWeek.Saturday);
                // When part-time, weekly and contract hours are all null, the division yields
                // null.
                ore = lavorativo ? (v.OrePartTime ?? v.OreSettimanali ?? v.contratti?.OreSettimanali) / giorni : 0;
            }
            giorno = (byte)(ore.GetValueOrDefault() > 0 ? 2 : 1);
            return ore;
        }
    }

    /// <summary>
    /// The company's activities, each with the employments (Stato "F" or "S") whose latest variant
    /// is at that activity and all of their variants, for the attendance portal.
    /// </summary>
    internal DatoUpload GetDatoUpload(int idazienda)
    {
        using (var ctx = new LibreriaDBContext())
        {
            // CodiceFiscaleAzienda is null when no company has this id. The activity list then
            // stays empty.
            var ret = new DatoUpload
            {
                CodiceFiscaleAzienda = ctx.aziende.Where(x => x.Id == idazienda).Select(x => x.anagrafica.CodiceFiscale).FirstOrDefault(),
                AttivitaAziendali = new List<AziendeAttivita>()
            };
            // Variants are sorted by Decorrenza ascending, so Last below is the latest one.
            var rapporti = ctx.rapportilavoro.Where(x => x.IdAzienda == idazienda && (x.Stato == "F" || x.Stato == "S"))
                .Select(x => new { Rapporto = x, x.anagrafica.CodiceFiscale, x.anagrafica.RagionprineVane, Varianti = x.rapportilavorovarianti.OrderBy(v => v.Decorrenza).ToList() })
                .ToList();
            foreach (var attivita in ctx.aziendeattivita.Where(x => x.IdAziende == idazienda).Select(x => new { x.Id, x.Codice, x.Descrizione, x.aziendesedi.GiornoPatrono }).ToList())
            {
                var a = new AziendeAttivita { IdAttivita = attivita.Id, Codice = attivita.Codice, Descrizione = attivita.Descrizione, RapportiLavoro = new List<Rapportilavoro>() };
                if (attivita.GiornoPatrono.HasValue)
                {
                    // Same split as in GetAzienda: the first two of four digits are the day and
                    // the last two are the month.
                    string d = attivita.GiornoPatrono.Value.ToString("0000");
                    a.GiornoPatrono = Convert.ToInt32(d.Substring(0, 2));
                    a.MesePatrono = Convert.ToInt32(d.Substring(2, 2));
                }
                // Relationships with no variants are left out of every activity.
                foreach (var r in rapporti.Where(x => x.Varianti.Count > 0 && x.Varianti.Last().IdAziendeAttivita == attivita.Id))
                {
                    a.RapportiLavoro.Add(new Rapportilavoro
                    {
                        CodiceFiscaleDipendente = r.CodiceFiscale, IdRapportolavoro = r.Rapporto.Id, DataAssunzione = r.Rapporto.DataAssunzione,
                        DataLicenziamento = r.Rapporto.DataLicenziamento, RagionprineVane = r.RagionprineVane, TipoPresenze = r.Rapporto.TipoPresenze,
                        Varianti = r.Varianti.Select(v => new RapportiLavoroVarianti
                        {
                            IdrapportoLavoroVarianti = v.Id, Decorrenza = v.Decorrenza, DataFine = v.DataFine, OreLunedi = v.OreLunedi, OreMartedi = v.OreMartedi,
                            OreMercoledi = v.OreMercoledi, OreGiovedi = v.OreGiovedi, OreVenerdi = v.OreVenerdi, OreSabato = v.OreSabato, OreDomenica = v.OreDomenica,
                            swFestivitaLavorative = v.swFestivitaLavorative, GiornoRiposo = v.GiornoRiposo
                        }).ToList()
                    });
                }
                ret.AttivitaAziendali.Add(a);
            }
            return ret;
        }
    }

    /// <summary>
    /// The accounts of the company's employees in force (Stato "F"), one per fiscal code, for the
    /// portal's registration: role "Dipendente", under the company and its consultant.
    /// </summary>
    internal List<RegisterModel> GetDatiDipendenti(int idazienda)
    {
        using (var ctx = new LibreriaDBContext())
        {
            // Holds the company's fiscal code and its consultant's. When no company has this id,
            // both fields in the accounts become null.
            var azienda = ctx.aziende.Where(x => x.Id == idazienda).Select(x => new { x.anagrafica.CodiceFiscale, Studio = x.studio.anagrafica.CodiceFiscale }).FirstOrDefault();
            // Distinct runs over fiscal code, name and email together. Two relationships of the
            // same person collapse into one account, but differing name or email would give two.
            return ctx.rapportilavoro.Where(x => x.IdAzienda == idazienda && x.Stato == "F")
                .Select(x => new { x.anagrafica.CodiceFiscale, x.anagrafica.RagionprineVane, x.anagrafica.IndirizzoEmail })
                .Distinct().ToList()
                .Select(x => new RegisterModel
                {
                    username = x.CodiceFiscale, email = x.IndirizzoEmail, ragionprinevane = x.RagionprineVane, role = "Dipendente",
                    azienda = azienda?.CodiceFiscale, consulente = azienda?.Studio
                }).ToList();
        }
    }
}
