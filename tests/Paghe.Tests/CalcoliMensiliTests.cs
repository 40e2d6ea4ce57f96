/*
 * Drives the monthly calculation view model through its public steps on a company, an activity and
 * payslips built in memory, then checks what they produce. The outputs checked are the Uniemens
 * return of each INPS position with its workers, days and wage-subsidy rows, the DM detail lines
 * and totals, the building fund and other entity positions, and the F24 tax lines with their
 * netting and their split by client. Modello prepares every list the steps add to or read from,
 * and Cedolino gives a full-time monthly payslip of one worker that each test adjusts.
 * CalcolaCedolino is called for each payslip first, and each test sets the position's wage-subsidy
 * authorizations before calling ChiudiPosizione.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using CalcoliMensili.DataAccess;
using CalcoliMensili.Model;
using CalcoliMensili.VVModel;
using LibreriaPaghe.Model;
using Anagrafica = GestioneAnagrafica.Model.Anagrafica;
using AziendaAnagrafica = GestioneAnagrafica.Model.Aziende;
using Comune = GestioneAnagrafica.Model.Comuni;
using TributoMese = CalcoliMensili.Model.Tributi;

namespace Paghe.Tests;

/// <summary>
/// 136_CalcoliMensili: the monthly calculation of a company, run by the view model's own steps
/// (one payslip, then the closing of its INPS position) on payslips built in memory, as the
/// provider loads them from the month: the Uniemens returns, the DM lines and the F24 lines.
/// </summary>
public class CalcoliMensiliTests
{
    /// <summary>
    /// One fiscal code shared by every payslip, so the payslips of a test belong to the same worker
    /// and the wage-subsidy detail can be matched to that worker.
    /// </summary>
    private const string CodiceFiscale = "RSSMRA80A01H501U";

    /// <summary>
    /// Builds the view model without its constructor and fills by reflection the private provider,
    /// the current company and the municipality list; the public lists are all set to empty
    /// collections, so the calculation steps find something to search and add to. Year and month
    /// default to May 2024, which the F24 lines are expected to show as period 052024.
    /// </summary>
    private static CalcoliMensiliVVM Modello(int anno = 2024, int mese = 5)
    {
        CalcoliMensiliVVM vm = (CalcoliMensiliVVM)RuntimeHelpers.GetUninitializedObject(typeof(CalcoliMensiliVVM));
        // The provider too is created without running its constructor.
        Campo(vm, "provider", RuntimeHelpers.GetUninitializedObject(typeof(CalcoliMensiliProvider)));
        Campo(vm, "aziendacorrente", new AziendaAnagrafica { Id = 1, Codice = 1, CodiceFiscale = "01234567890", RagionprineVane = "ALFA SPA" });
        // ListaComuni is a non-public property; Rome, code H501, in region 12, is where the
        // regional and municipal tax lines are expected to take their codes from.
        typeof(CalcoliMensiliVVM).GetProperty("ListaComuni", BindingFlags.NonPublic | BindingFlags.Instance)
            .SetValue(vm, new ObservableCollection<Comune> { new Comune { CodiceCatastale = "H501", Descrizione = "ROMA", IdRegione = 12 } });
        vm.AnnoCorrente = anno;
        vm.MeseCorrente = mese;
        // The three DM codes of section D are the ones the TFR test expects among the return's
        // tags.
        vm.ListaCodicidm = new ObservableCollection<Codicidm>
        {
            new Codicidm { Codice = "PA10", Quadro = "D", IndiceTag = 600, swFlagRichiesta4 = true },
            new Codicidm { Codice = "PA20", Quadro = "D", IndiceTag = 600, swFlagRichiesta4 = true },
            new Codicidm { Codice = "PF20", Quadro = "D", IndiceTag = 600, swFlagRichiesta4 = true },
        };
        vm.ListaIncentiviInps = new ObservableCollection<Incentiviinps>();
        vm.ListaVoci = new ObservableCollection<Vocipaga>();
        vm.ListaEnti = new ObservableCollection<Ritenuteenti> { new Ritenuteenti { Id = 5, Codice = "EBT", CodiceF24 = "EBTU" } };
        vm.ListaSindacati = new ObservableCollection<Sindacati>();
        vm.ListaPosizioni = new ObservableCollection<Posizioni>();
        vm.ListaPosizioniEnpals = new ObservableCollection<PosizioniEnpals>();
        vm.ListaPosizioniEdili = new ObservableCollection<PosizioniEdili>();
        vm.ListaAltriEnti = new ObservableCollection<AltriEnti>();
        vm.ListaPosizioniUniemensPA = new ObservableCollection<Uniemenspaposizione>();
        vm.ListaTributi = new ObservableCollection<TributoMese>();
        vm.ListaProspettiContabili = new ObservableCollection<Prospetticontabili>();
        vm.ListaCedoliniCommittenti = new ObservableCollection<Cedolinicommittenti>();
        // Activity Id 10 matches the IdAziendeAttivita of every payslip's variant. Its entity of
        // type 1215 carries the matricola whose first four digits, 5100, the DM10 line is expected
        // to show as its seat. The entity of type 9336, Id 101, is the one the building fund test
        // expects.
        vm.ListaAttivita = new ObservableCollection<Aziendeattivita>
        {
            new Aziendeattivita
            {
                Id = 10, Codice = 1, TipoPaghe = "M", ComuneSede = "H501",
                ListaEnti = new ObservableCollection<Aziendeenti>
                {
                    new Aziendeenti { Id = 100, TipoEnte = 1215, Matricola = "5100123456" },
                    new Aziendeenti { Id = 101, TipoEnte = 9336 },
                }
            }
        };
        return vm;
    }

    /// <summary>
    /// Sets a private instance field by name, looked up on the object's runtime type.
    /// </summary>
    private static void Campo(object o, string nome, object valore) =>
        o.GetType().GetField(nome, BindingFlags.NonPublic | BindingFlags.Instance).SetValue(o, valore);

    /// <summary>
    /// A monthly payslip, type O unless another type is given, for May 2024 with 26 days and 168
    /// hours. Its variant points at activity 10 and its collections start empty so tests can add
    /// rows. The two amounts go into the footer as the INPS base and contribution.
    /// </summary>
    private static Cedolini Cedolino(int id, decimal imponibile, decimal contributo, string tipocedolino = "O")
    {
        return new Cedolini
        {
            Id = id, GiorniRetribuiti = 26, OreRetribuite = 168,
            Variante = new Rapportilavorovarianti { IdAziendeAttivita = 10, IdRapportoLavoro = 7, TipoRetribuzione = "M", OreSettimanali = 40 },
            Rapporto = new Rapportilavoro { Id = 7, ProgressivoAssunzione = 1, DataAssunzione = new DateTime(2020, 1, 1) },
            Anagrafica = new Anagrafica { CodiceFiscale = CodiceFiscale, ComuneLegale = "H501", RagionprineVane = "ROSSI MARIO" },
            Qualifica = new Qualifiche { Id = 3, QualificaAssicurativa = "1", TipoContribuzione = "00" },
            Contratto = new Contratti { Id = 4, NumeroMensilita = 14, OreSettimanali = 40, DivisoreOrario = 173 },
            TipoCedolino = new Cedolinitipi { Tipo = tipocedolino, MeseCompetenza = 202405, MMCompetenza = 5, AACompetenza = 2024, MMFiscale = 5, AAFiscale = 2024, MeseCertificazione = 202405 },
            Piede = new Cedolinipiede { ImponibilprineVane = imponibile, ContributoInps = contributo, RitenutprineVani = 183.80m },
            Vocicorpo = new ObservableCollection<Cedolinicorpo>(),
            Enti = new ObservableCollection<Cedolinienti>(),
            Eventimese = new ObservableCollection<Cedolinieventicalcoli>(),
            PresenzeEmens = new ObservableCollection<PresenzeEmens>(),
            PresenzeEmensMesePrecedente = new ObservableCollection<PresenzeEmens>(),
            ListaCedoliniDMAG = new ObservableCollection<Cedolinidmag>(),
            ListaCedoliniCommesse = new ObservableCollection<Cedolinicommesse>(),
        };
    }

    /// <summary>
    /// An empty list of presence codes for CalcolaCedolino.
    /// </summary>
    private static ObservableCollection<Presenzecodici> Codici() => new ObservableCollection<Presenzecodici>();

    [Fact]
    public void Calcolo_UnCedolino_DenunciaRigheDmETributiF24()
    {
        CalcoliMensiliVVM vm = Modello();
        Cedolini c = Cedolino(1, 2000.40m, 600m);
        c.Piede.RitenuteFiscali = 250m;
        c.Piede.ImpostaRegionale = 30m;
        c.Piede.ImpostaComunale = 10m;
        // Family allowance paid on the payslip: a credit line of the return.
        c.Vocicorpo.Add(new Cedolinicorpo { IdVoce = 1, Prodotto = 50m, Voce = new Vocipaga { Id = 1, CodiceDm = "0035" } });

        // CalcolaCedolino files the payslip under a new position, which ChiudiPosizione then
        // totals.
        vm.CalcolaCedolino(1, c, Codici());
        Posizioni posizione = Assert.Single(vm.ListaPosizioni);
        posizione.Autorizzazionicig = new ObservableCollection<Autorizzazionicig>();
        vm.ChiudiPosizione(1, posizione);

        Uniemensdipendenti dip = Assert.Single(posizione.Dipendenti);
        Assert.Equal(("1", "F", "I", "00"), (dip.Qualifica1, dip.Qualifica2, dip.Qualifica3, dip.TipoContribuzione));
        // The base of 2000.40 is reported in whole euros as 2000.
        Assert.Equal(2000, dip.Imponibile);
        Assert.Equal(50m, dip.ANFAssegniCorrenti);
        Assert.Equal("H501", dip.CodiceComune);
        Dettagliodm b = posizione.ListaDettagliodm.Single(x => x.Codice == "100");
        // The 100 line counts one worker, 26 days, base 2000, contribution 600 and a rate of 30,
        // which is 600 / 2000 × 100.
        Assert.Equal((1, 26, 2000, 600m, 30m), (b.Dipendenti, b.Valore, b.Imponibile, b.Importo, b.Aliquota));
        Assert.Equal(50m, posizione.ListaDettagliodm.Single(x => x.Codice == "0035" && x.Quadro == "D").Importo);
        // The debit of 600 less the 50 credit of the allowance line gives a balance of 550.
        Assert.Equal((600, 50, 550), (posizione.Denuncia.TotaleADebito, posizione.Denuncia.TotaleACredito, posizione.Denuncia.Saldo));

        TributoMese dm10 = vm.ListaTributi.Single(x => x.Codice == "DM10");
        // The DM10 F24 line carries the 550 balance as a debit, seat 5100 from the matricola and
        // period 052024 from May 2024.
        Assert.Equal(("I", "5100", "5100123456", "052024", "D", 550m), (dm10.Tipo, dm10.SedeRegione, dm10.Matricola, dm10.PeriodoDa, dm10.TipoImporto, dm10.Importo));
        TributoMese irpef = vm.ListaTributi.Single(x => x.Codice == "1001");
        // IRPEF 250 goes on code 1001 with the year as period; the regional surcharge of 30 goes
        // on 3802 with region 12 and the prior year, 2023; the municipal surcharge goes on 3848
        // with Rome's code.
        Assert.Equal(("E", "2024", 250m), (irpef.Tipo, irpef.PeriodoDa, irpef.Importo));
        TributoMese regionale = vm.ListaTributi.Single(x => x.Codice == "3802");
        Assert.Equal(("R", "12", "2023", 30m), (regionale.Tipo, regionale.SedeRegione, regionale.PeriodoDa, regionale.Importo));
        Assert.Equal(("EL", "H501"), vm.ListaTributi.Single(x => x.Codice == "3848").Apply(t => (t.Tipo, t.SedeRegione)));
        Assert.DoesNotContain(vm.ListaTributi, x => x.Codice == "1002" || x.Codice == "3847");
        // The INPS contributions of the payslip go to line CI/1 of its accounting summary.
        Assert.Equal(600m, Assert.Single(vm.ListaProspettiContabili).ProspettiContabiliDettaglio.Single(x => x.Sezione == "CI" && x.Rigo == 1).Valore1);
    }

    [Fact]
    public void Calcolo_CedoliniDelloStessoLavoratore_UnaDenunciaPerQualificaETempo()
    {
        CalcoliMensiliVVM vm = Modello();
        vm.CalcolaCedolino(1, Cedolino(1, 1500m, 450m), Codici());
        // The type A payslip of the same worker joins the ordinary one: 1500 + 300 = 1800 of base
        // and 450 + 90 = 540 of contribution on one full-time F entry.
        vm.CalcolaCedolino(1, Cedolino(2, 300m, 90m, "A"), Codici());
        Cedolini parttime = Cedolino(3, 400m, 120m);
        // Twenty part-time hours make a separate P entry with a base of 400.
        parttime.Variante.OrePartTime = 20;
        vm.CalcolaCedolino(1, parttime, Codici());
        Posizioni posizione = vm.ListaPosizioni.Single();
        posizione.Autorizzazionicig = new ObservableCollection<Autorizzazionicig>();
        vm.ChiudiPosizione(1, posizione);

        Assert.Equal(2, posizione.Dipendenti.Count);
        Assert.Equal(1800, posizione.Dipendenti.Single(x => x.Qualifica2 == "F").Imponibile);
        Assert.Equal(540m, posizione.Dipendenti.Single(x => x.Qualifica2 == "F").Contributo);
        Assert.Equal(400, posizione.Dipendenti.Single(x => x.Qualifica2 == "P").Imponibile);
        // One fiscal code counts as one worker but two individual returns, F and P; DM10 adds 450
        // + 90 + 120 = 660.
        Assert.Equal((short)1, posizione.Denuncia.NumeroLavoratori);
        Assert.Equal((short)2, posizione.Denuncia.NumeroDenuncieIndividuali);
        Assert.Equal(660m, vm.ListaTributi.Single(x => x.Codice == "DM10").Importo);
    }

    [Fact]
    public void Calcolo_Apprendista_ContribuzioneDaTipoAliquotaERigaApprendistato()
    {
        CalcoliMensiliVVM vm = Modello();
        Cedolini c = Cedolino(1, 1200m, 140m);
        c.Qualifica.QualificaAssicurativa = "5";
        c.TipoAlqApprendista = "6";
        c.Variante.TipoApprendistato = "B";
        c.Rapporto.DataTerminePrevista = new DateTime(2026, 1, 1);

        vm.CalcolaCedolino(1, c, Codici());
        Posizioni posizione = vm.ListaPosizioni.Single();
        posizione.Autorizzazionicig = new ObservableCollection<Autorizzazionicig>();
        vm.ChiudiPosizione(1, posizione);

        Uniemensdipendenti dip = posizione.Dipendenti.Single();
        // An apprentice stays open-ended even with a planned end; the type is J plus the rate.
        Assert.Equal(("I", "J6", "APPB"), (dip.Qualifica3, dip.TipoContribuzione, dip.TipoApprendistato));
        Assert.Equal("PB", c.Rapporto.TipoLavoratoreUniemens);
        Assert.Equal(1200, posizione.ListaDettagliodm.Single(x => x.Codice == "5J6").Imponibile);
        Assert.Equal(1200, posizione.ListaDettagliodm.Single(x => x.Codice == "APPB").Imponibile);
    }

    [Fact]
    public void Calcolo_EventoEPresenze_GiorniDellaDenuncia()
    {
        CalcoliMensiliVVM vm = Modello();
        Cedolini c = Cedolino(1, 2000m, 600m);
        // A presence of 8 on 2 May; the test still expects every reported day, 2 May included, to
        // be not worked with coverage 2.
        c.PresenzeEmens.Add(new PresenzeEmens { Data = new DateTime(2024, 5, 2), Valore = 8 });
        // A maternity leave from the end of April to 3 May: only its May days are reported.
        c.Eventimese.Add(new Cedolinieventicalcoli
        {
            DataInizio = new DateTime(2024, 4, 20), DataFine = new DateTime(2024, 5, 3), DifferenzeAccredito = 4,
            Evento = new Cedolinieventi { Tipo = "T" }
        });

        // Only CalcolaCedolino runs here: the day detail is already on the worker entry before the
        // position is closed.
        vm.CalcolaCedolino(1, c, Codici());

        Uniemensdipendenti dip = vm.ListaPosizioni.Single().Dipendenti.Single();
        // Days 1 to 3 of May, each with one detail of event MA1, the code expected for event type
        // T.
        Assert.Equal(new short[] { 1, 2, 3 }, dip.UniemensGiorno.Select(x => x.Giorno).OrderBy(x => x).ToArray());
        Assert.All(dip.UniemensGiorno, g => Assert.Equal("MA1", Assert.Single(g.Uniemensgiornodettaglio).CodiceEvento));
        Assert.All(dip.UniemensGiorno, g => Assert.Equal(("2", false), (g.TipoCopertura, g.Lavorato)));
        // The 4 days of DifferenzeAccredito become one MA1 row.
        Uniemensdifferenzeaccredito differenze = Assert.Single(dip.Uniemensdifferenzeaccredito);
        Assert.Equal(("MA1", 4), (differenze.CodiceEvento, differenze.DiffGiorniSettimAccredito));
        // A wage-subsidy event (C) has no day detail: its hours go on the day itself.
        Assert.Null(CalcoliMensiliVVM.CodiceEventoUniemens(new Cedolinieventi { Tipo = "C" }));
    }

    [Fact]
    public void Calcolo_CigAnticipata_RigaAziendaOreDelLavoratoreECredito()
    {
        CalcoliMensiliVVM vm = Modello();
        vm.CalcolaCedolino(1, Cedolino(1, 2000m, 600m), Codici());
        Posizioni posizione = vm.ListaPosizioni.Single();
        // The subsidy payslip is tied to the worker only by its fiscal code.
        Cedolini cig = new Cedolini { Anagrafica = new Anagrafica { CodiceFiscale = CodiceFiscale } };
        posizione.Autorizzazionicig = new ObservableCollection<Autorizzazionicig>
        {
            new Autorizzazionicig
            {
                Tipo = "O", NumeroAutorizzazione = "2024123456",
                Autorizzazionecigdettaglio = new ObservableCollection<Autorizzazionecigdettaglio>
                {
                    new Autorizzazionecigdettaglio { Ore = 16, ImportoIndennita = 120m, Cedolino = cig },
                    new Autorizzazionecigdettaglio { Ore = 8, ImportoIndennita = 60m, Cedolino = cig },
                }
            },
            // Paid directly by INPS: nothing to recover.
            new Autorizzazionicig
            {
                Tipo = "O", NumeroAutorizzazione = "2024999999", swPagamentoDiretto = true,
                Autorizzazionecigdettaglio = new ObservableCollection<Autorizzazionecigdettaglio> { new Autorizzazionecigdettaglio { Ore = 4, ImportoIndennita = 30m, Cedolino = cig } }
            },
        };

        vm.ChiudiPosizione(1, posizione);

        // Only the authorization not paid directly gets a company row, 120 + 60 = 180 over 16 + 8
        // hours.
        Uniemenscigazienda riga = Assert.Single(posizione.Denuncia.UniemensCIGAzienda);
        Assert.Equal(("2024123456", 180m), (riga.NumeroAutorizzazione, riga.Importo));
        // Both authorizations appear on the worker, with 24 and 4 hours.
        Assert.Equal(new[] { 24m, 4m }, posizione.Dipendenti.Single().Autorizzazioni.Select(x => x.NumeroOre).ToArray());
        Assert.Equal(180m, posizione.ListaDettagliodm.Single(x => x.Codice == "0039").Importo);
        Assert.Equal(420m, vm.ListaTributi.Single(x => x.Codice == "DM10").Importo);
    }

    [Fact]
    public void Calcolo_EntiDelCedolino_CassaEdileEAltriEntiConRigaF24()
    {
        CalcoliMensiliVVM vm = Modello();
        Cedolini c = Cedolino(1, 2000m, 600m);
        c.Piede.AccantonamentoTfrCassaEdile = 70m;
        // Tipo E goes to the building fund position, entity 101 of type 9336, together with the
        // footer's TFR provision of 70.
        c.Enti.Add(new Cedolinienti { Tipo = "E", ContributoAzienda1 = 40m, ContributoDipendente1 = 10m });
        // Tipo A with IdEnte 5 goes to the other entities, with a total of 12 + 3 = 15, and to an
        // F24 line under the entity's CodiceF24, EBTU, in section AE with period 052024.
        c.Enti.Add(new Cedolinienti { Tipo = "A", IdEnte = 5, ContributoAzienda1 = 12m, ContributoDipendente1 = 3m });

        vm.CalcolaCedolino(1, c, Codici());

        PosizioniEdili edili = Assert.Single(vm.ListaPosizioniEdili);
        Assert.Equal((101, 40m, 10m, 70m), (edili.Posizione.Id, edili.ImportoAzienda, edili.ImportoDipendenti, edili.ImportoAccantonamento));
        AltriEnti altro = Assert.Single(vm.ListaAltriEnti);
        Assert.Equal(15m, altro.ImportoTotale);
        TributoMese ae = vm.ListaTributi.Single(x => x.Codice == "EBTU");
        Assert.Equal(("AE", "052024", 15m), (ae.Tipo, ae.PeriodoDa, ae.Importo));
    }

    [Fact]
    public void CalcolaTotaliPosizione_RecuperiTfrLimitatiAlleQuoteDelMese()
    {
        CalcoliMensiliVVM vm = Modello();
        vm.swCalcolaTotaliPosizione = true;
        // A position built by hand, with no payslip: one worker with a treasury TFR quota of 500,
        // advances recovered of 800 and a balance recovered of 100.
        Posizioni posizione = new Posizioni
        {
            Posizione = new Aziendeenti { Id = 100 },
            ListaCodiciFiscali = new List<string>(),
            Denuncia = new Uniemensazienda { Tags = new ObservableCollection<Uniemenstag>() },
            Dipendenti = new ObservableCollection<Uniemensdipendenti>
            {
                new Uniemensdipendenti
                {
                    CodiceFiscale = CodiceFiscale, Qualifica1 = "1", TipoContribuzione = "00", swRispettoMinimale = true,
                    Tags = new ObservableCollection<Uniemenstag>(), InfoAgg = new ObservableCollection<Uniemensinfoagg>(),
                    TFRQuotaTesoreria = 500m, TFRRecuperoAnticipazioni = 800m, TFRRecuperoSaldo = 100m,
                }
            }
        };

        vm.CalcolaTotaliPosizione(posizione, 2024, 5, false);

        // Advances beyond the month's quotas (500) move to PA20; the balance has nothing left.
        Assert.Equal(500m, posizione.Denuncia.Tags.Single(x => x.Causale == "PA10").Importo);
        Assert.Equal(300m, posizione.Denuncia.Tags.Single(x => x.Causale == "PA20").Importo);
        Assert.Equal(100m, posizione.Denuncia.Tags.Single(x => x.Causale == "PF20").Importo);
        Assert.DoesNotContain(posizione.Denuncia.Tags, x => x.Causale == "PF10");
        // The 500 quota is the debit; the credits are 500 + 300 + 100 = 900, so the balance is 500
        // − 900 = −400.
        Assert.Equal((500, 900, -400), (posizione.Denuncia.TotaleADebito, posizione.Denuncia.TotaleACredito, posizione.Denuncia.Saldo));
    }

    [Fact]
    public void AggiornaTributi_NettaDebitiECreditiPerRiga()
    {
        CalcoliMensiliVVM vm = Modello();
        // Each call passes a section, a code, a period and, second to last, an amount; 100 and
        // −150 on 1001 net to one line of 50 as credit C.
        vm.AggiornaTributi(1, "E", "1001", null, null, null, "2024", null, null, null, 100m, null);
        vm.AggiornaTributi(1, "E", "1001", null, null, null, "2024", null, null, null, -150m, null);
        // 1655 keeps its debits and credits on separate lines.
        vm.AggiornaTributi(1, "E", "1655", null, null, null, "2024", null, null, null, 40m, null);
        vm.AggiornaTributi(1, "E", "1655", null, null, null, "2024", null, null, null, -25m, null);
        // The surcharges META to METF are one MET1 line; EBMQ is EBMC before 2025.
        vm.AggiornaTributi(1, "AE", "METB", null, null, null, "052024", null, null, null, 7m, null);
        vm.AggiornaTributi(1, "AE", "META", null, null, null, "052024", null, null, null, 3m, null);
        vm.AggiornaTributi(1, "AE", "EBMQ", null, null, null, "052024", null, null, null, 2m, null);
        // A zero amount adds no line.
        vm.AggiornaTributi(1, "E", "1002", null, null, null, "2024", null, null, null, 0m, null);

        TributoMese irpef = vm.ListaTributi.Single(x => x.Codice == "1001");
        Assert.Equal(("C", 50m), (irpef.TipoImporto, irpef.Importo));
        Assert.Equal(new[] { ("C", 25m), ("D", 40m) }, vm.ListaTributi.Where(x => x.Codice == "1655").Select(x => (x.TipoImporto, x.Importo)).OrderBy(x => x.TipoImporto).ToArray());
        // METB 7 and META 3 sum to one MET1 line of 10.
        Assert.Equal(10m, vm.ListaTributi.Single(x => x.Codice == "MET1").Importo);
        Assert.Single(vm.ListaTributi, x => x.Codice == "EBMC");
        Assert.DoesNotContain(vm.ListaTributi, x => x.Codice == "1002");
    }

    [Fact]
    public void AggiornaTributiCommittente_RipartisceSulleOreDelCommittente()
    {
        CalcoliMensiliVVM vm = Modello();
        Cedolini c = Cedolino(1, 2000m, 600m);
        c.Piede.ImponibileFiscale = 1600m;
        c.OreRetribuite = 160;
        // The client's 40 hours are a quarter of the 160 hours paid.
        c.ListaCedoliniCommesse.Add(new Cedolinicommesse { CodiceFiscaleCommittente = "09876543210", OreLavorate = 40, OreStraordinario = 0 });

        // The 300 of IRPEF splits into 300 × 40 / 160 = 75 on a line with the client's fiscal code
        // and 225 on the line without one.
        vm.AggiornaTributiCommittente(1, "E", "1001", null, null, null, "2024", null, null, null, 300m, null, c);

        Assert.Equal(75m, vm.ListaTributi.Single(x => x.CodiceFiscaleCommittente == "09876543210").Importo);
        Assert.Equal(225m, vm.ListaTributi.Single(x => x.CodiceFiscaleCommittente == null).Importo);
        Cedolinicommittenti committente = Assert.Single(vm.ListaCedoliniCommittenti);
        // The client record links a quarter of the 1600 taxable, 400, and the 40 hours, and keeps
        // the whole 300 together with its linked 75.
        Assert.Equal((400m, 40m, CodiceFiscale), (committente.RetribuzioniCollegate, committente.OreCollegate, committente.CodiceFiscaleDipendente));
        Assert.Equal((300m, 75m), committente.ListaTributi.Single().Apply(t => (t.Valore, t.ValoreCollegato)));
    }
}

/// <summary>
/// Lets a test turn one value into a tuple inside a single Assert.Equal.
/// </summary>
internal static class CalcoliMensiliTestsEstensioni
{
    public static TR Apply<T, TR>(this T valore, Func<T, TR> f) => f(valore);
}
