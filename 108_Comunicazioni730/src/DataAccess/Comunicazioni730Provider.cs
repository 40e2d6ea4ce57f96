/*
 * Reads and writes studio, company, assistance-centre and 730 records, mapping database entities
 * onto the view-level model objects Studio, Aziende, Caaf and Rapportilavoro730. Each method opens
 * and disposes its own LibreriaDBContext, so no state is kept between calls and no tracked entity
 * leaves a method. The caller edits the company list loaded by CaricaAziende and writes it back
 * for one year with Aggiorna. A 730 document is imported through AggiornaDati730, which finds the
 * company, the declarant and the assistance centre by tax code, adds to a text report on the view
 * model and raises an error flag. CheckRicezione730 records each file id per studio and reports
 * whether it was new.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Comunicazioni730.Model;

using Libreria;
using Libreria.DataContext;


using Microsoft.EntityFrameworkCore;


using Libreria.Model;
using aziende = Libreria.Model.aziende;
using anagrafica = Libreria.Model.anagrafica;
using Comunicazioni730.VVModel;

namespace Comunicazioni730.DataAccess
{
    /// <summary>
    /// The class has no fields, so instances can be created freely and used from any caller without
    /// sharing a context.
    /// </summary>
    public class Comunicazioni730Provider
    {
        public Comunicazioni730Provider()
        {

        }

        /// <summary>
        /// Copies each studio together with bridator holder's name, tax code and email. This needs the
        /// holder to be included, otherwise item.anagrafica is null.
        /// </summary>
        public ObservableCollection<Studio> GetStudio()
        {
            ObservableCollection<Studio> listastudio = new ObservableCollection<Studio>();
            listastudio.Clear();

            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in ctx.studio.Include("anagrafica"))
                {
                    var studio = new Studio();
                    // The three holder fields below are written after the generic copy, so they
                    // override anything the copy set on the same properties.
                    GestioneDB.CopiaProprieta(item, studio);
                    studio.RagionprineVane = item.anagrafica.RagionprineVane;
                    studio.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    studio.Email = item.anagrafica.IndirizzoEmail;
                    listastudio.Add(studio);
                }
            }
            return listastudio;
        }

        /// <summary>
        /// Builds the company list for one studio. The annual fields come from the row for the
        /// requested year only, so companies with no such row keep the model's default protocol and
        /// date values.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende(int codicestudio, int anno)
        {
            var ListaAziende = new ObservableCollection<Aziende>();

            Aziende aziende;
            aziendedatiannuali dadi;

            using (LibreriaDBContext contesto = new LibreriaDBContext())
            {
                // Companies with no studio set are excluded. Both related collections are loaded
                // eagerly because the loop below reads them after the query runs.
                var az = contesto.aziende.Include("anagrafica").Include("aziendedatiannuali").Where(x => x.Studio != null && x.Studio == codicestudio);
                foreach (var item in az)
                {
                    aziende = new Aziende();
                    aziende.Id = (int)item.Id;
                    aziende.Codice = item.Codice;
                    aziende.RagionprineVane = item.anagrafica.RagionprineVane;
                    aziende.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    aziende.PartitaIva = item.anagrafica.PartitaIva;
                    // A null or empty internal description falls back to the company name, so the
                    // description column is not left blank when a name exists.
                    if (string.IsNullOrEmpty(item.anagrafica.DescrizioneInterna))
                        aziende.DescrizioneInterna = item.anagrafica.RagionprineVane;
                    else
                        aziende.DescrizioneInterna = item.anagrafica.DescrizioneInterna;
                    aziende.IdAnagrafica = item.anagrafica.Id;
                    aziende.Email = item.anagrafica.IndirizzoEmail;

                    // The year is matched in memory on the loaded collection. For example, with
                    // anno 2023 and annual rows for 2022 and 2023, only the 2023 row fills the
                    // fields. If two rows share a year, the first one found wins.
                    dadi = item.aziendedatiannuali.FirstOrDefault(x => x.Anno == anno);

                    if (dadi != null)
                    {
                        aziende.Protocollo770 = dadi.Protocollo770x730;
                        aziende.ProtocolloPrecedente = dadi.ProtocolloCSOx730;
                        aziende.DataImpegno = dadi.DataImpegnoCSO;
                    }

                    ListaAziende.Add(aziende);

                }
            }
            return ListaAziende;
        }

        /// <summary>
        /// Loads a single company by Id, with its studio but without the annual data or email that
        /// CaricaAziende fills. When no row matches, it returns the empty Aziende created first
        /// rather than null.
        /// </summary>
        public Aziende CaricaAzienda(int id)
        {
            var ListaAziende = new Aziende();


            
            Aziende aziende;

            using (LibreriaDBContext contesto = new LibreriaDBContext())
            {
                var az = contesto.aziende.Include("anagrafica").Where(z => z.Id == id);
                foreach (var item in az)
                {
                    aziende = new Aziende();
                    aziende.Id = (int)item.Id;
                    aziende.Codice = item.Codice;
                    aziende.RagionprineVane = item.anagrafica.RagionprineVane;
                    aziende.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    aziende.PartitaIva = item.anagrafica.PartitaIva;

                    if (string.IsNullOrEmpty(item.anagrafica.DescrizioneInterna))
                        aziende.DescrizioneInterna = item.anagrafica.RagionprineVane;
                    else
                        aziende.DescrizioneInterna = item.anagrafica.DescrizioneInterna;

                    aziende.IdAnagrafica = item.anagrafica.Id;
                    aziende.IdStudio = item.Studio;

                    // If several rows matched, each pass overwrites the result, so the last row
                    // read is returned.
                    ListaAziende = aziende;
                }
            }
            return ListaAziende;
        }

        /// <summary>
        /// Writes back the protocols, commitment date and email for the rows the user ticked
        /// (Selezione). Unticked rows are not touched even if they were edited.
        /// </summary>
        internal void Aggiorna(ObservableCollection<Aziende> listaaziende, int anno)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {

                foreach (var item in listaaziende.Where(x=>x.Selezione))
                {
                    // First throws if a selected company no longer exists. Any such exception
                    // happens before SaveChanges, so nothing from this batch is written.
                    var az = ctx.aziende.Include("anagrafica").Include("aziendedatiannuali").First(x => x.Id == item.Id);

                    var dadi = az.aziendedatiannuali.FirstOrDefault(z => z.Anno == anno);
                    // A company with no annual row for the year gets a new one. The short casts
                    // require the company Id and the year to fit in a short.
                    if (dadi == null)
                    {
                        dadi = new aziendedatiannuali();
                        dadi.IdAzienda = (short)item.Id;
                        dadi.Anno = (short)anno;
                        az.aziendedatiannuali.Add(dadi);
                    }
                    dadi.DataImpegnoCSO = item.DataImpegno;
                    dadi.Protocollo770x730 = item.Protocollo770;
                    dadi.ProtocolloCSOx730 = item.ProtocolloPrecedente;
                    // The email is stored on the company's anagrafica record, so it changes for
                    // every other use of that record too.
                    az.anagrafica.IndirizzoEmail = item.Email;


                }
                // A single save at the end writes every selected company in one call.
                ctx.SaveChanges();
            }
        }

        /// <summary>
        /// Returns null when no company or no person has the given tax code. Otherwise it returns a
        /// copy of the stored 730 relationship for that year, or a new unsaved object with only the
        /// company, person and year filled in.
        /// </summary>
        internal Rapportilavoro730 GetAssistenzaFiscale(string codfisazi, string codfisdip, int anno)
        {
            Rapportilavoro730 rapportolavoro = null;

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // When several companies share the tax code, whichever FirstOrDefault returns is
                // used, because this query has no ordering.
                var azienda = ctx.aziende.Include("anagrafica").FirstOrDefault(x => x.anagrafica.CodiceFiscale == codfisazi);

                if (azienda != null)
                {
                    var anagraficadipendente = ctx.anagrafica.FirstOrDefault(x => x.CodiceFiscale == codfisdip);

                    if (anagraficadipendente != null)
                    {
                        var assfis = ctx.rapportilavoro730.FirstOrDefault(x => x.IdAzienda == azienda.Id && x.IdAnagrafica == anagraficadipendente.Id && x.Anno == anno);

                        if (assfis != null)
                        {
                            rapportolavoro = new Rapportilavoro730();
                            GestioneDB.CopiaProprieta(assfis, rapportolavoro);
                        }
                        else
                        {
                            rapportolavoro = new Rapportilavoro730();
                            rapportolavoro.IdAzienda = azienda.Id;
                            rapportolavoro.IdAnagrafica = anagraficadipendente.Id;
                            rapportolavoro.Anno = anno;
                        }
                    }
                }


            }
            return rapportolavoro;
        }

        /// <summary>
        /// Lists every assistance centre with its holder's name and tax code. The anagrafica
        /// include is needed because the loop reads it for each row.
        /// </summary>
        internal ObservableCollection<Caaf> GetCaaf()
        {
            ObservableCollection<Caaf> listacaaf = new ObservableCollection<Caaf>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                var lcaaf = ctx.caaf.Include("anagrafica");

                foreach (var item in lcaaf)
                {
                    var caaf = new Caaf();
                    caaf.Id = item.Id;
                    caaf.RagionprineVane = item.anagrafica.RagionprineVane;
                    caaf.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    caaf.NumeroAlbo = item.NumeroAlbo;
                    listacaaf.Add(caaf);
                }
            }
            
            return listacaaf;
        }

        /// <summary>
        /// Reuses an existing anagrafica with the same tax code, or creates one, and then always
        /// adds a new caaf row. Callers must check first that no centre with that tax code exists,
        /// as AggiornaDati730 does.
        /// </summary>
        internal Caaf InserisciCaaf(int? albocaaf, string codfiscaaf, string nomecaaf)
        {


            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                var caaf = ctx.anagrafica.FirstOrDefault(x => x.CodiceFiscale == codfiscaaf);
                if (caaf == null)
                {
                    // TipoSoggetto is set only on a newly created anagrafica; an existing record
                    // keeps its own value.
                    caaf = new anagrafica { CodiceFiscale = codfiscaaf, TipoSoggetto = "10", RagionprineVane = nomecaaf };
                    ctx.anagrafica.Add(caaf);

                }
                var ncaaf = new Libreria.Model.caaf { anagrafica = caaf, NumeroAlbo = albocaaf };
                ctx.caaf.Add(ncaaf);
                GestioneDB.Salvadati(ctx);

                // The returned copy reads Id only after GestioneDB.Salvadati has been called on
                // the context.
                var ccaaf = new Caaf();
                ccaaf.Id = ncaaf.Id;
                ccaaf.RagionprineVane = ncaaf.anagrafica.RagionprineVane;
                ccaaf.CodiceFiscale = ncaaf.anagrafica.CodiceFiscale;
                ccaaf.NumeroAlbo = ncaaf.NumeroAlbo;

                return ccaaf;
            }

        
        }

        /// <summary>
        /// Imports one 730 document into the rapportilavoro730 row for the declarant, the company
        /// and the year of DataRicezione. It adds progress and warning text to model.Resoconto.
        /// swerrori is only ever set to true here, never reset, so a caller can pass the same flag
        /// through many documents and check it once at the end.
        /// </summary>
        internal void AggiornaDati730(Documento730 item, DateTime DataRicezione, Comunicazioni730VVM model, ref bool swerrori)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                int? idcaaf = null;
                if (item.CFCaf != null)
                {
                    var c = ctx.caaf.FirstOrDefault(x => x.anagrafica.CodiceFiscale == item.CFCaf);
                    // An assistance centre that is not yet known gets saved through a separate
                    // context before this one saves, so bridator Id is already set when it is stored on
                    // the record.
                    idcaaf = c == null ? InserisciCaaf(item.NumeroAlbo, item.CFCaf, item.DenominazioneCaf).Id : c.Id;
                }


                // Ordering by Id makes the choice fixed when several companies share a tax code:
                // the lowest Id is used.
                var azienda = ctx.aziende.OrderBy(o => o.Id).FirstOrDefault(x => x.anagrafica.CodiceFiscale == item.Sostituto);
                var anagraficadipendente = ctx.anagrafica.FirstOrDefault(x => x.CodiceFiscale == item.CFDichiarante);

                if (azienda != null && anagraficadipendente != null)
                {
                    // An employment counts as active if it has no dismissal date or was dismissed
                    // after the receipt date. For example, receipt on 10 June and dismissal on 31
                    // May gives no active relationship. That produces a warning and sets the flag,
                    // but the import still goes on.
                    var dipendente = ctx.rapportilavoro.FirstOrDefault(x => x.IdAzienda == azienda.Id && x.IdAnagrafica == anagraficadipendente.Id && (x.DataLicenziamento == null || x.DataLicenziamento > DataRicezione));
                    model.Resoconto += $"Importazione dati Dipendente Codice Fiscale {item.CFDichiarante} Azienda {item.Sostituto}";

                    if (dipendente == null)
                    {
                        model.Resoconto += $"   ----> ATTENZIONE: assenza di rapporto di lavoro attivo <----";
                        swerrori = true;
                    }
                    model.Resoconto += Environment.NewLine;
                    // The existing row is found by tax codes rather than Ids, and the year comes
                    // from DataRicezione, not from the document.
                    var ass = ctx.rapportilavoro730.FirstOrDefault(x => x.anagrafica.CodiceFiscale == item.CFDichiarante && x.aziende.anagrafica.CodiceFiscale == item.Sostituto && x.Anno == DataRicezione.Year);
                    if (ass == null)
                    {
                        ass = new Libreria.Model.rapportilavoro730();
                        ass.IdAzienda = azienda.Id;
                        ass.IdAnagrafica = anagraficadipendente.Id;
                        ass.Anno = DataRicezione.Year;
                        ctx.rapportilavoro730.Add(ass);
                    }
                    ass.DataRicezioneModello = DataRicezione;
                    ass.IdCaaf = idcaaf;




                    // If both types are set, the rectifying one is applied second and wins. The
                    // stored value is "I" or "R" followed by the enum member's name.
                    if (item.TipoIntegrativo != Tipo730.Escluso)
                        ass.Tipo = $"I{item.TipoIntegrativo}";

                    if (item.TipoRettificativo != Tipo730.Escluso)
                        ass.Tipo = $"R{item.TipoRettificativo}";

                    // Integrative documents fill only the refund fields ending in I. Ordinary
                    // documents fill the O fields along with the withholding amounts, instalments
                    // and region and municipality codes. So importing one kind leaves the other
                    // kind's stored values in place.
                    if (item.swIntegrativo)
                    {

                        ass.IrpefDaRimborsareI = item.IrpefRimborsareDichiarante;
                        ass.IrpefDaRimborsareConiugeI = item.IrpefRimborsareConiuge;
                        ass.AddizRegionaleDaRimborsareI = item.AddRegRimborsareDichiarante;
                        ass.AddizRegionaleDaRimborsareConiugeI = item.AddRegRimborsareConiuge;
                        ass.AddizComunaleDaRimborsareI = item.AddComRimborsareDichiarante;
                        ass.AddizComunaleDaRimborsareConiugeI = item.AddComRimborsareConiuge;
                        ass.RimborsoTassazioneSeparataI = item.TassSepAccontoRimborsareDichiarante;
                        ass.RimborsoTassazioneSeparataConiugeI = item.TassSepAccontoRimborsareConiuge;
                        ass.CedolareSeccaDaRimborsareI = item.CedolareRimborsareDichiarante;
                        ass.CedolareSeccaDaRimborsareConiugeI = item.CedolareRimborsareConiuge;
                        ass.RimborsoContributoSolidarietaI = item.ContribSolidRimborsareDichiarante;
                        ass.RimborsoContributoSolidarietaConiugeI = item.ContribSolidRimborsareConiuge;
                    }
                    else
                    {
                        ass.IrpefDaRimborsareO = item.IrpefRimborsareDichiarante;
                        ass.IrpefDaRimborsareConiugeO = item.IrpefRimborsareConiuge;
                        ass.AddizRegionaleDaRimborsareO = item.AddRegRimborsareDichiarante;
                        ass.AddizRegionaleDaRimborsareConiugeO = item.AddRegRimborsareConiuge;
                        ass.AddizComunaleDaRimborsareO = item.AddComRimborsareDichiarante;
                        ass.AddizComunaleDaRimborsareConiugeO = item.AddComRimborsareConiuge;
                        ass.AccontoTassazioneSeparataO = item.TassSepAccontoTrattenereDichiarante;
                        ass.AccontoTassazioneSeparataConiugeO = item.TassSepAccontoTrattenereConiuge;
                        ass.CedolareSeccaDaRimborsareO = item.CedolareRimborsareDichiarante;
                        ass.CedolareSeccaDaRimborsareConiugeO = item.CedolareRimborsareConiuge;
                        ass.AccontoComunaleDaTrattenere = item.AddComAccontoTrattenereDichiarante;
                        ass.AccontoComunaleDaTrattenereConiuge = item.AddComAccontoTrattenereConiuge;
                        ass.AddizComunaleDaTrattenere = item.AddComTrattenereDichiarante;
                        ass.AddizComunaleDaTrattenereConiuge = item.AddComTrattenereConiuge;
                        ass.AddizRegionaleDaTrattenere = item.AddRegTrattenereDichiarante;
                        ass.AddizRegionaleDaTrattenereConiuge = item.AddRegTrattenereConiuge;
                        ass.CedolareSeccaDaTrattenere = item.CedolareTrattenereDichiarante;
                        ass.CedolareSeccaDaTrattenereConiuge = item.CedolareTrattenereConiuge;
                        ass.CodAccontoComunaleDaTrattenere = item.CodiceComuneAccontoTrattenereDichiarante;
                        ass.CodAccontoComunaleDaTrattenereConiuge = item.CodiceComuneAccontoTrattenereConiuge;
                        ass.CodAddizComunaleDaRimborsare = item.CodiceComuneRimborsareDichiarante;
                        ass.CodAddizComunaleDaRimborsareConiuge = item.CodiceComuneRimborsareConiuge;
                        ass.CodAddizComunaleDaTrattenere = item.CodiceComuneTrattenereDichiarante;
                        ass.CodAddizComunaleDaTrattenereConiuge = item.CodiceComuneTrattenereConiuge;
                        ass.CodAddizRegionaleDaRimborsare = item.CodiceRegioneRimborsareDichiarante;
                        ass.CodAddizRegionaleDaRimborsareConiuge = item.CodiceRegioneRimborsareConiuge;
                        ass.CodAddizRegionaleDaTrattenere = item.CodiceRegioneTrattenereDichiarante;
                        ass.CodAddizRegionaleDaTrattenereConiuge = item.CodiceRegioneTrattenereConiuge;
                        ass.IrpefDaTrattenere = item.IrpefTrattenereDichiarante;
                        ass.IrpefDaTrattenereConiuge = item.IrpefTrattenereConiuge;
                        ass.NumeroRate = item.NumeroRate;
                        ass.PrimaRataAcconto = item.IrpefPrimaRataTrattenereDichiarante;
                        ass.PrimaRataAccontoConiuge = item.IrpefPrimaRataTrattenereConiuge;
                        ass.PrimoAccontoCedolareSecca = item.CedolarePrimaRataTrattenereDichiarante;
                        ass.PrimoAccontoCedolareSeccaConiuge = item.CedolarePrimaRataTrattenereConiuge;
                        ass.SecondaRataAcconto = item.IrpefSecondaRataTrattenereDichiarante;
                        ass.SecondaRataAccontoConiuge = item.IrpefSecondaRataTrattenereConiuge;
                        ass.SecondoAccontoCedolareSecca = item.CedolareSecondaRataTrattenereDichiarante;
                        ass.SecondoAccontoCedolareSeccaConiuge = item.CedolareSecondaRataTrattenereConiuge;
                        ass.ImpostaSostStraordinario = item.IncrProdutTrattenereDichiarante;
                        ass.ImpostaSostStraordinarioConiuge = item.IncrProdutTrattenereConiuge;





                    }
                    // The totals are recomputed from both stored halves on every import. A second
                    // file of the same kind therefore replaces bridator half instead of being added
                    // twice.
                    ass.IrpefDaRimborsare = FunzioniNumeriche.AggiungiValore(ass.IrpefDaRimborsareO, ass.IrpefDaRimborsareI);
                    ass.IrpefDaRimborsareConiuge = FunzioniNumeriche.AggiungiValore(ass.IrpefDaRimborsareConiugeO, ass.IrpefDaRimborsareConiugeI);
                    ass.AddizRegionaleDaRimborsare = FunzioniNumeriche.AggiungiValore(ass.AddizRegionaleDaRimborsareO, ass.AddizRegionaleDaRimborsareI);
                    ass.AddizRegionaleDaRimborsareConiuge = FunzioniNumeriche.AggiungiValore(ass.AddizRegionaleDaRimborsareConiugeO, ass.AddizRegionaleDaRimborsareConiugeI);
                    ass.AddizComunaleDaRimborsare = FunzioniNumeriche.AggiungiValore(ass.AddizComunaleDaRimborsareO, ass.AddizComunaleDaRimborsareI);
                    ass.AddizComunaleDaRimborsareConiuge = FunzioniNumeriche.AggiungiValore(ass.AddizComunaleDaRimborsareConiugeO, ass.AddizComunaleDaRimborsareConiugeI);
                    // The separate-taxation advance is the ordinary advance minus the integrative
                    // refund, not a sum like the other totals.
                    ass.AccontoTassazioneSeparata = FunzioniNumeriche.SottraiValore(ass.AccontoTassazioneSeparataO, ass.RimborsoTassazioneSeparataI);
                    ass.AccontoTassazioneSeparataConiuge = FunzioniNumeriche.SottraiValore(ass.AccontoTassazioneSeparataConiugeO, ass.RimborsoTassazioneSeparataConiugeI);
                    ass.CedolareSeccaDaRimborsare = FunzioniNumeriche.AggiungiValore(ass.CedolareSeccaDaRimborsareO, ass.CedolareSeccaDaRimborsareI);
                    ass.CedolareSeccaDaRimborsareConiuge = FunzioniNumeriche.AggiungiValore(ass.CedolareSeccaDaRimborsareConiugeO, ass.CedolareSeccaDaRimborsareConiugeI);
                    // ContributoSolidarietaO is not written in this method, so the value already
                    // stored on the row is used.
                    ass.ContributoSolidarieta = FunzioniNumeriche.SottraiValore(ass.ContributoSolidarietaO, ass.RimborsoContributoSolidarietaI);
                    ass.ContributoSolidarietaConiuge = FunzioniNumeriche.SottraiValore(ass.ContributoSolidarietaConiugeO, ass.RimborsoContributoSolidarietaConiugeI);


                }
                else
                {
                    // This branch stores nothing for the document. A centre created above through
                    // InserisciCaaf stays saved, because it was written in its own context.
                    model.Resoconto += $"-----IMPOSSIBILE IMPORTARE Dipendente Codice Fiscale {item.CFDichiarante} Azienda {item.Sostituto}" + Environment.NewLine;
                    swerrori = true;
                }

                // This save runs on both branches and writes the new or updated 730 row when one
                // was prepared.
                ctx.SaveChanges();
            }
        }

        /// <summary>
        /// Returns true and records the studio and file id pair the first time it is seen, and
        /// false afterwards. For example, two calls with (5, "abc") return true, then false. The
        /// check and the insert are separate database steps.
        /// </summary>
        internal bool CheckRicezione730(int idstudio, string idfile)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                var u = ctx.ricezione730.FirstOrDefault(x => x.IdStudio == idstudio && x.IdUnico == idfile);
                var f = u == null;
                if (f)
                {
                    u = new ricezione730();
                    u.IdStudio = idstudio;
                    u.IdUnico = idfile;
                    ctx.ricezione730.Add(u);
                    ctx.SaveChanges();

                }
                return f;
            }
        }
    }
}
