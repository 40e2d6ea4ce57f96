/*
 * Builds the annual 770 return for one or more companies as a single PDF. Stampa7702024 chooses
 * and orders the companies, works out the target file and creates the MergePdf kept in Pdf770. For
 * each company it then calls the printer of every section whose switch is on: frontispiece, ST,
 * SV, SX and SY. The two printers shown here fill a ClonePdf template named after the section and
 * AnnoModello by writing text at fixed column/row positions, then append its stream to that shared
 * MergePdf. MergeDocs is called only after every company has been processed, and StringaStampa
 * carries progress text throughout.
 */
using Libreria;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.DataModel;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.DataModel;
using GestioneAnagrafica.Dichiarazioni;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.ViewModel;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaPaghe.Dichiarazioni;
using LibreriaPaghe.DataModel;
using LibreriaPaghe.Model;
using LibreriaPaghe.ViewModel;
using System;
using System.Collections.Generic;
using System.Linq;

using System.IO;
using GestioneAnagrafica.DataAccess;
using System.Collections.ObjectModel;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Fills the two-page SX template for one company from the header record testatasx and
        /// appends it to the MergePdf passed in.
        /// </summary>
        private void stampaSX2024(LibreriaPDF.MergePdf pdf, Aziende aziendadastampare, Testatasx testatasx, ObservableCollection<Dettagliosx> righisx)
        {
            // The template name joins the section and the model year, so AnnoModello 2024 gives
            // "QUADROSX2024" and each year needs its own template.
            LibreriaPDF.ClonePdf pdfRighe = new LibreriaPDF.ClonePdf("QUADROSX" + AnnoModello.ToString());
            // colonna is the module number printed in the header of both pages; it is fixed at 1,
            // so the section always prints as module 1.
            int colonna = 1;
            // The fiscal code goes through scrivalternato with 16, and the module number with 2;
            // the second page uses the same call for the module number.
            pdfRighe.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            pdfRighe.AggiuntiTesto(58, 10, scrivalternato(colonna.ToString(), 2));
            //riga 1
            pdfRighe.AggiuntiTesto(18, 15, formattavalore(testatasx.SX001001, 8));
            pdfRighe.AggiuntiTesto(27, 15, formattavalore(testatasx.SX001002, 8));
            pdfRighe.AggiuntiTesto(36, 15, formattavalore(testatasx.SX001003, 8));
            pdfRighe.AggiuntiTesto(45, 15, formattavalore(testatasx.SX001004, 8));
            pdfRighe.AggiuntiTesto(54, 15, formattavalore(testatasx.SX001005, 8));
            // SX001006 and SX001007 continue the first row's group one line lower (row 18), under
            // the same columns 18 and 27 as its first two cells.
            pdfRighe.AggiuntiTesto(18, 18, formattavalore(testatasx.SX001006, 8));
            pdfRighe.AggiuntiTesto(27, 18, formattavalore(testatasx.SX001007, 8));



            pdfRighe.AggiuntiTesto(18, 21, formattavalore(testatasx.SX002001, 8));
            pdfRighe.AggiuntiTesto(27, 21, formattavalore(testatasx.SX002002, 8));

            pdfRighe.AggiuntiTesto(18, 24, formattavalore(testatasx.SX003001, 8));
            pdfRighe.AggiuntiTesto(27, 24, formattavalore(testatasx.SX003002, 8));
            pdfRighe.AggiuntiTesto(36, 24, formattavalore(testatasx.SX003003, 8));
            pdfRighe.AggiuntiTesto(45, 24, formattavalore(testatasx.SX003004, 8));

            // In this row and in rows 31 and 32, AggiuntiTesto takes three more arguments. The
            // last two are always 0 and false, while the first varies per cell (2, 3, -2, -3), so
            // keep each value with its cell when moving one.
            pdfRighe.AggiuntiTesto(18, 28, formattavalore(testatasx.SX004001, 8), 2, 0, false);
            pdfRighe.AggiuntiTesto(27, 28, formattavalore(testatasx.SX004002, 8), 2, 0, false);
            pdfRighe.AggiuntiTesto(36, 28, formattavalore(testatasx.SX004003, 8), 3, 0, false);
            pdfRighe.AggiuntiTesto(45, 28, formattavalore(testatasx.SX004004, 8), -2, 0, false);
            pdfRighe.AggiuntiTesto(53, 28, formattavalore(testatasx.SX004005, 8), -3, 0, false);
            pdfRighe.AggiuntiTesto(62, 28, formattavalore(testatasx.SX004006, 8), -3, 0, false);


            // The SX031 values use the one-argument formattavalore, while the other cells here
            // pass 8.
            pdfRighe.AggiuntiTesto(25, 30, formattavalore(testatasx.SX031001));
            pdfRighe.AggiuntiTesto(34, 30, formattavalore(testatasx.SX031002));
            pdfRighe.AggiuntiTesto(43, 30, formattavalore(testatasx.SX031003));

            pdfRighe.AggiuntiTesto(54, 31, formattavalore(testatasx.SX032001, 8), 2, 0, false);
            pdfRighe.AggiuntiTesto(64, 31, formattavalore(testatasx.SX032002, 8), -3, 0, false);


            pdfRighe.AggiuntiTesto(54, 32, formattavalore(testatasx.SX033001, 8), 2, 0, false);
            pdfRighe.AggiuntiTesto(64, 32, formattavalore(testatasx.SX033002, 8), -3, 0, false);

            pdfRighe.AggiuntiTesto(31, 34, formattavalore(testatasx.SX035001, 8));
            pdfRighe.AggiuntiTesto(42, 34, formattavalore(testatasx.SX035002, 8));
            pdfRighe.AggiuntiTesto(63, 34, formattavalore(testatasx.SX035003, 8));

            pdfRighe.AggiuntiTesto(31, 38, formattavalore(testatasx.SX037001, 8));
            pdfRighe.AggiuntiTesto(42, 38, formattavalore(testatasx.SX037002, 8));
            pdfRighe.AggiuntiTesto(52, 38, formattavalore(testatasx.SX037003, 8));
            pdfRighe.AggiuntiTesto(63, 38, formattavalore(testatasx.SX037004, 8));
            // SX037006 sits two rows below SX037004, in the same column 63.
            pdfRighe.AggiuntiTesto(63, 40, formattavalore(testatasx.SX037006, 8));

            pdfRighe.AggiuntiTesto(27, 68, formattavalore(testatasx.SX047001, 8));
            pdfRighe.AggiuntiTesto(54, 68, formattavalore(testatasx.SX047004, 8));
            pdfRighe.AggiuntiTesto(63, 68, formattavalore(testatasx.SX047005, 8));

            // The second page repeats the fiscal code and module number in bridator own header. Here
            // the fiscal code is written plainly, not through scrivalternato as on the first page.
            pdfRighe.NuovaPagina();
            pdfRighe.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
            pdfRighe.AggiuntiTesto(41, 3, scrivalternato(colonna.ToString(), 2));

            pdfRighe.AggiuntiTesto(27, 11, formattavalore(testatasx.SX049001, 8));
            pdfRighe.AggiuntiTesto(36, 11, formattavalore(testatasx.SX049002, 8));
            pdfRighe.AggiuntiTesto(45, 11, formattavalore(testatasx.SX049003, 8));
            pdfRighe.AggiuntiTesto(54, 11, formattavalore(testatasx.SX049004, 8));
            pdfRighe.AggiuntiTesto(63, 11, formattavalore(testatasx.SX049005, 8));

            pdfRighe.AggiuntiTesto(27, 13, formattavalore(testatasx.SX049006, 8));
            pdfRighe.AggiuntiTesto(36, 13, formattavalore(testatasx.SX049007, 8));
            // Both pages go to the shared MergePdf as one stream; combining them with the other
            // sections waits for MergeDocs in Stampa7702024.
            pdf.AggiungiPdf(pdfRighe.StreamPdf());

        }

        /// <summary>
        /// Fills the two-page frontispiece for one company and appends it to Pdf770. The data comes
        /// from three sources: the saved frontispiece record, the company's registry data, and the
        /// data of the person holding the office. If the saved frontispiece has Id 0, the method
        /// returns before appending, and that company gets no frontispiece pages.
        /// </summary>
        void StampaFrontespizio2024(LibreriaPDF.MergePdf Pdf770, Aziende aziendadastampare)
{
    Model.Frontespizio770 frontespizio = null;
    Libreria.Model.aziendecarichprinevani caricadato;
    // Besides the office holder's registry record, GetAnagraficaCarica fills caricadato, whose
    // Carica, DataAperturaFallimento and DataNomina are printed in row 25.
    Anagrafica anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out caricadato, annoredditi);
    Model.AziendaStampa anagraficaazienda = null;
    Comuni comune = null;
    LibreriaPDF.ClonePdf pdfRighe = new LibreriaPDF.ClonePdf("FRONTESPIZIO" + AnnoModello.ToString());
    string descrcom, descrpro;


    // frontespizio is still null at this point, so the saved frontispiece is always loaded; an Id
    // of 0 stops the method.
    if (frontespizio == null)
    {
        frontespizio = provider.GetFrontespizio(aziendadastampare.Id, AnnoRedditi);
        if (frontespizio.Id == 0)
            return;
    }
    // If the first lookup gave null, the office holder is fetched once more with the same
    // arguments; the code below reads anagraficacarica and caricadato without further null checks.
    if (anagraficacarica == null)
    {
        anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out caricadato, annoredditi);
    }
    if (anagraficaazienda == null)
        anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);

    pdfRighe.SpostamentoX = 4;
    pdfRighe.NuovaPagina();

    pdfRighe.AggiuntiTesto(15, 3, aziendadastampare.CodiceFiscale);
    // Boxes get an "X" only when the nullable flag is true; GetValueOrDefault turns null into
    // false, so an unset flag leaves the box blank.
    if (frontespizio.swCorrettivaTermini.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(20, 6, "X");
    if (frontespizio.swIntegrativa.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(29, 6, "X");
    if (frontespizio.EventiEccezionali.HasValue)
        pdfRighe.AggiuntiTesto(68, 6, frontespizio.EventiEccezionali.Value.ToString());
    // Identifier and progressive share one cell, joined by "/". The cell is written if either
    // value is set, and a null part prints as empty: identifier "A" with no progressive gives
    // "A/".
    if (frontespizio.IdentificativoInvio != null || frontespizio.ProgressivoInvio != null)
        pdfRighe.AggiuntiTesto(41, 6, frontespizio.IdentificativoInvio + "/" + frontespizio.ProgressivoInvio);

    // Natural persons print surname, name, birthplace, birth date and sex; any other subject
    // prints only RagionprineVane in the name row.
    if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
    {
        pdfRighe.AggiuntiTesto(16, 9, anagraficaazienda.Cognome);
        pdfRighe.AggiuntiTesto(46, 9, anagraficaazienda.Nome);
        // The birthplace is looked up by CodiceCatastale in ListaComuni; with no match, both the
        // place and its CodiceAuto stay blank.
        comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
        if (comune != null)
        {
            pdfRighe.AggiuntiTesto(16, 12, comune.Descrizione);
            pdfRighe.AggiuntiTesto(45, 12, comune.CodiceAuto);
        }
        if (anagraficaazienda.DataNascita.HasValue)
            pdfRighe.AggiuntiTesto(51, 12, anagraficaazienda.DataNascita.Value.ToString("dd MM yyyy"));
        // Any Sesso other than "M", including null, marks the second box.
        if (anagraficaazienda.Sesso == "M")
            pdfRighe.AggiuntiTesto(65, 12, "X");
        else
            pdfRighe.AggiuntiTesto(69, 12, "X");

    }
    else
        pdfRighe.AggiuntiTesto(16, 9, anagraficaazienda.RagionprineVane);
    pdfRighe.AggiuntiTesto(16, 15, anagraficaazienda.CodiceFiscale);
    pdfRighe.AggiuntiTesto(45, 15, anagraficaazienda.CodiceAttivita);
    pdfRighe.AggiuntiTesto(53, 15, anagraficaazienda.Telefono);
    pdfRighe.AggiuntiTesto(16, 18, anagraficaazienda.Email);
    pdfRighe.AggiuntiTesto(18, 22, anagraficaazienda.Stato);
    pdfRighe.AggiuntiTesto(24, 22, anagraficaazienda.Natura);
    pdfRighe.AggiuntiTesto(32, 22, anagraficaazienda.Situazione);

    pdfRighe.AggiuntiTesto(16, 25, anagraficacarica.CodiceFiscale);
    pdfRighe.AggiuntiTesto(39, 25, caricadato.Carica.ToString());
    if (caricadato.DataAperturaFallimento.HasValue)
        pdfRighe.AggiuntiTesto(45, 25, caricadato.DataAperturaFallimento.Value.ToString("dd MM yyyy"));
    if (caricadato.DataNomina.HasValue)
        pdfRighe.AggiuntiTesto(60, 25, caricadato.DataNomina.Value.ToString("dd MM yyyy"));

    pdfRighe.AggiuntiTesto(16, 28, anagraficacarica.Cognome);
    pdfRighe.AggiuntiTesto(45, 28, anagraficacarica.Nome);
    // Unlike the company's data above, "M" and "F" are checked separately here, so any other value
    // leaves both boxes empty.
    if (anagraficacarica.Sesso == "M")
        pdfRighe.AggiuntiTesto(64, 28, "X");
    if (anagraficacarica.Sesso == "F")
        pdfRighe.AggiuntiTesto(69, 28, "X");
    if (anagraficacarica.DataNascita.HasValue)
        pdfRighe.AggiuntiTesto(16, 31, anagraficacarica.DataNascita.Value.ToString("dd MM  yyyy"));
    // The office holder's birthplace comes from ListaComuniNascita, and the lookup is skipped
    // entirely when LuogoNascita is null or empty.
    if (!string.IsNullOrEmpty(anagraficacarica.LuogoNascita))
    {
        Comuni comunenascita = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficacarica.LuogoNascita);

        if (comunenascita != null)
        {
            pdfRighe.AggiuntiTesto(30, 31, comunenascita.Descrizione);
            pdfRighe.AggiuntiTesto(65, 31, comunenascita.CodiceAuto);
        }
    }

    pdfRighe.AggiuntiTesto(48, 34, anagraficacarica.DescrizioneComuneLegale);

    pdfRighe.AggiuntiTesto(37, 37, anagraficacarica.TelefonoDomicilio);

    // Row 40 marks sections from the saved swQuadro switches, not from the swStampa switches that
    // decide what Stampa7702024 prints.
    if (frontespizio.swQuadroST.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(56, 40, "X");
    if (frontespizio.swQuadroSV.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(59, 40, "X");
    if (frontespizio.swQuadroSX.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(62, 40, "X");
    if (frontespizio.swQuadroSY.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(66, 40, "X");
    if (frontespizio.swDipendente.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(16, 42, "X");
    if (frontespizio.swAutonomo.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(22, 42, "X");
    if (frontespizio.swIncaricatoGestioneSeparata.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(69, 42, "X");
    // Rows 45 and 47 repeat one layout for two other subjects: fiscal code at column 16, then the
    // boxes. The box columns differ between the rows (43 against 41, 49 against 47), so edit each
    // row on its own.
    pdfRighe.AggiuntiTesto(16, 45, frontespizio.CodiceFiscaleAltroSoggetto);

    if (frontespizio.swSostitutoGestioneSeparata1.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(34, 45, "X");
    if (frontespizio.swSeparataLD.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(43, 45, "X");
    if (frontespizio.swSeparataLA.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(49, 45, "X");
    if (frontespizio.swSeparataCapitali.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(55, 45, "X");
    if (frontespizio.swSeparataLocazioni.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(60, 45, "X");
    if (frontespizio.swSeparataAltre.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(66, 45, "X");
    pdfRighe.AggiuntiTesto(16, 47, frontespizio.CodiceFiscaleAltroSoggetto2);

    if (frontespizio.swSostitutoGestioneSeparata2.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(34, 47, "X");
    if (frontespizio.swSeparataLD2.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(41, 47, "X");
    if (frontespizio.swSeparataLA2.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(47, 47, "X");
    if (frontespizio.swSeparataCapitali2.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(55, 47, "X");
    if (frontespizio.swSeparataLocazioni2.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(62, 47, "X");
    if (frontespizio.swSeparataAltre2.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(68, 47, "X");
    // With no TipologiaInvio the code "1" is printed, while a stored 2 prints "2". Like the two
    // items below, it goes in column 8 with the extra arguments 0, 4, false.
    string codice = !frontespizio.TipologiaInvio.HasValue ? "1" : frontespizio.TipologiaInvio.Value.ToString();
    pdfRighe.AggiuntiTesto(8, 42, codice.ToString(), 0, 4, false);

    if (frontespizio.NonTrasmissioneQuadri.HasValue)
        pdfRighe.AggiuntiTesto(8, 47, frontespizio.NonTrasmissioneQuadri.ToString(), 0, 4, false); 
    if (frontespizio.swAttestazione.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(8, 52, "X", 0, 4, false);
    // Up to five auditors are printed, each two rows below the previous one (53, 55 … 61). A line
    // appears only when its SoggettoRevisore value is set, and its fiscal code is then written
    // beside it, even if empty.
    if (frontespizio.SoggettoRevisore1.HasValue)
    {
        pdfRighe.AggiuntiTesto(16, 53, frontespizio.SoggettoRevisore1.ToString());
        pdfRighe.AggiuntiTesto(20, 53, frontespizio.CodiceFiscaleRevisore1);
    }
    if (frontespizio.SoggettoRevisore2.HasValue)
    {
        pdfRighe.AggiuntiTesto(16, 55, frontespizio.SoggettoRevisore2.ToString());
        pdfRighe.AggiuntiTesto(20, 55, frontespizio.CodiceFiscaleRevisore2);
    }
    if (frontespizio.SoggettoRevisore3.HasValue)
    {
        pdfRighe.AggiuntiTesto(16, 57, frontespizio.SoggettoRevisore3.ToString());
        pdfRighe.AggiuntiTesto(20, 57, frontespizio.CodiceFiscaleRevisore3);
    }
    if (frontespizio.SoggettoRevisore4.HasValue)
    {
        pdfRighe.AggiuntiTesto(16, 59, frontespizio.SoggettoRevisore4.ToString());
        pdfRighe.AggiuntiTesto(20, 59, frontespizio.CodiceFiscaleRevisore4);
    }
    if (frontespizio.SoggettoRevisore5.HasValue)
    {
        pdfRighe.AggiuntiTesto(16, 61, frontespizio.SoggettoRevisore5.ToString());
        pdfRighe.AggiuntiTesto(20, 61, frontespizio.CodiceFiscaleRevisore5);
    }


    // The second page starts here and holds the intermediary's fiscal code, commitment, date, CAF
    // data and the CodiceFiscaleProfessionistaVisto.
    pdfRighe.NuovaPagina();
    pdfRighe.AggiuntiTesto(48, 6, frontespizio.CodiceFiscaleIntermediario);
    if (frontespizio.ImpegnoATrasmettere.HasValue)
        pdfRighe.AggiuntiTesto(69, 8, frontespizio.ImpegnoATrasmettere.ToString());
    if (frontespizio.swRicezioneAvviso.GetValueOrDefault())
        pdfRighe.AggiuntiTesto(69, 10, "X");
    if (frontespizio.DataImpegno.HasValue)
        pdfRighe.AggiuntiTesto(23, 12, frontespizio.DataImpegno.Value.ToString("dd MM yyyy"));
    if (frontespizio.IdCaf.HasValue)
    {
        // GetDatiCaf returns two descriptions through out parameters; descrpro goes to column 64
        // and descrcom to column 16 of row 14.
        provider.GetDatiCaf(frontespizio.IdCaf.Value, out descrcom, out descrpro);
        pdfRighe.AggiuntiTesto(64, 14, descrpro);
        pdfRighe.AggiuntiTesto(16, 14, descrcom);
    }

    pdfRighe.AggiuntiTesto(16, 17, frontespizio.CodiceFiscaleProfessionistaVisto);
            // The pages are appended to the parameter Pdf770, which Stampa7702024 fills with its
            // field of the same name.
            Pdf770.AggiungiPdf(pdfRighe.StreamPdf());

}


        /// <summary>
        /// Prints the 770 for the selected companies into one PDF. It sorts and filters the
        /// companies, works out and clears the target file, and creates the shared MergePdf. It
        /// then runs the enabled section printers for each company, merges the result and
        /// optionally opens it.
        /// </summary>
        void Stampa7702024()
        {
            ObservableCollection<Aziende> listaaziendeda = null;
            // Code "C" sorts by Codice; any other OrdineStampaAziende code sorts by
            // RagionprineVane.
            if (OrdineStampaAziende.Codice == "C")
                listaaziendeda = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.Codice));
            else
                listaaziendeda = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.RagionprineVane));
            // A chosen AziendaStampa narrows the list to that one Id. StudioCorrenteStampa can
            // then narrow it further by IdStudio, so the two filters combine.
            if (AziendaStampa != null)
            {
                listaaziendeda = new ObservableCollection<Aziende>(listaaziendeda.Where(x => x.Id == AziendaStampa.Id));
            }
            else
                listaaziendeda = new ObservableCollection<Aziende>(listaaziendeda);

            if (StudioCorrenteStampa != null)
                listaaziendeda = new ObservableCollection<Aziende>(listaaziendeda.Where(x => x.IdStudio == StudioCorrenteStampa.Id));

            // The folder is StampeExport on the shared server path, plus "Azienda NNNN" for a
            // single company, plus the four-digit model year. For example, Codice 12 and year 2024
            // give ...\StampeExport\Azienda 0012\2024.
            string nomepathexport = @"\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            if (AziendaStampa != null)
                nomepathexport += @"\Azienda " + AziendaStampa.Codice.ToString("0000");
            nomepathexport += @"\" + AnnoModello.ToString("0000");


            // The folder is created only when swSenzaVisualizzazione is set; otherwise the file
            // name comes from Varie.SalvaFile, which receives this path.
            if (swSenzaVisualizzazione.GetValueOrDefault())
            {
                if (!Directory.Exists(nomepathexport))
                    Directory.CreateDirectory(nomepathexport);
            }

            string nomeFilePdf = "770" + AnnoModello.ToString();
            if (!swSenzaVisualizzazione.GetValueOrDefault())
                nomeFilePdf = Varie.SalvaFile(nomepathexport, nomeFilePdf,"PDF");
            else
                nomeFilePdf = nomepathexport + @"\" + nomeFilePdf + ".PDF";
            // A null name ends the print before any MergePdf is created.
            if (nomeFilePdf == null)
                return;
            // An existing file is deleted first. If the deletion raises IOException, the user is
            // told the file is open in another application and printing stops.
            if (File.Exists(nomeFilePdf))
            {
                try
                {
                    File.Delete(nomeFilePdf);
                }
                catch (IOException)
                {
                    System.Windows.MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione",
                       InfoGlobali.TitoloMessaggio);                     
                    return;
                }
            }
            // Pdf770 must exist before the loop, because every section printer appends its pages
            // to it.
            Pdf770 = new LibreriaPDF.MergePdf(nomeFilePdf);
            foreach (Aziende item in listaaziendeda)
            {

                // For each company the sections run in a fixed order: frontispiece, ST, SV, SX,
                // SY. Each has its own switch and updates StringaStampa with progress text.
                if (swStampaFrontespizio)
                {
                    StringaStampa = "Frontespizio " + item.RagionprineVane +
                        tipostampa;
                    StampaFrontespizio2024(Pdf770, item);

                }
                if (swStampaST)
                {
                    ObservableCollection<Model.Quadrost> listaquadrost = new ObservableCollection<Model.Quadrost>();
                    ObservableCollection<Model.Quadrost2> listaquadrost2 = new ObservableCollection<Model.Quadrost2>();
                    StringaStampa = item.RagionprineVane + " - Caricamento dati quadro ST...";
                    listaquadrost = provider.GetElencoST(item.Id, AnnoRedditi);
                    listaquadrost2 = provider.GetElencoST2(item.Id, AnnoRedditi);
                    // ST needs both lists non-null and at least one of them non-empty. The
                    // IdEstinto values of both lists are merged without duplicates and sorted with
                    // null first, and stampaST2024 runs once per value with each list filtered to
                    // it. For example, ST {null,5} and ST2 {5,7} give calls for null, 5 and 7, the
                    // last with an empty ST list.
                    if (listaquadrost != null && listaquadrost2 != null && (listaquadrost.Count > 0 || listaquadrost2.Count > 0))
                    {
                        ObservableCollection<int?> elencoestinti = new ObservableCollection<int?>(listaquadrost.Select(x => x.IdEstinto).Distinct());
                        foreach (var item2 in listaquadrost2.Select(x => x.IdEstinto).Distinct())
                        {
                            if (!elencoestinti.Contains(item2))
                                elencoestinti.Add(item2);
                        }
                        foreach (int? idestinto in elencoestinti.OrderBy(x => x))
                        {
                            stampaST2024(Pdf770, item, new ObservableCollection<Model.Quadrost>(listaquadrost.Where(x => x.IdEstinto == idestinto)), new ObservableCollection<Model.Quadrost2>(listaquadrost2.Where(x => x.IdEstinto == idestinto)),idestinto);
                        }
                    }

                }
                if (swStampaSV)
                {
                    ObservableCollection<Model.Quadrosv> listaquadrosv = new ObservableCollection<Quadrosv>();
                    StringaStampa = item.RagionprineVane + " - Caricamento dati quadro SV...";
                    listaquadrosv = provider.GetElencoSV(item.Id, AnnoRedditi);
                    // SV follows the same pattern with a single list: one stampaSV2024 call per
                    // distinct IdEstinto, ascending with null first.
                    if (listaquadrosv != null && listaquadrosv.Count > 0)
                    {
                        ObservableCollection<int?> elencoestinti = new ObservableCollection<int?>(listaquadrosv.Select(x => x.IdEstinto).Distinct());
                        foreach (int? idestinto in elencoestinti.OrderBy(x => x))
                        {
                            stampaSV2024(Pdf770,item, new ObservableCollection<Model.Quadrosv>(listaquadrosv.Where(x=>x.IdEstinto==idestinto)),idestinto);
                        }
                    }
                }
                if (swStampaSX)
                {
                    StringaStampa = item.RagionprineVane + " - Caricamento dati quadro SX...";
                    Model.Testatasx testatasx = provider.GetQuadroSX(item.Id, AnnoRedditi);

                    // SX prints only when a header exists; its detail rows are loaded by the
                    // header's Id and passed along with it.
                    if (testatasx != null)
                    {
                        ObservableCollection<Dettagliosx> listaquadrosx = provider.GetRighiSX(testatasx.Id);
                        stampaSX2024(Pdf770, item, testatasx, listaquadrosx);
                    }
                }
                if (swStampaSY)
                {
                    Model.Quadrosy quadrosy = new Quadrosy();
                    StringaStampa = item.RagionprineVane + " - Caricamento dati quadro SY...";
                    quadrosy = provider.GetQuadroSY(item.Id, AnnoRedditi);
                    // SY prints only for a non-null record with a non-zero Id; the empty Quadrosy
                    // created above is replaced by the provider's result.
                    if (quadrosy != null && quadrosy.Id != 0)
                    {
                        stampaSY(Pdf770, item, quadrosy);
                    }

                }
            }
            StringaStampa = "Preparazione file Pdf...";
            // MergeDocs runs once, after all companies, on everything appended during the loop.
            Pdf770.MergeDocs();
            // The file is opened for viewing unless swsenzavisualizzazione is set.
            if (!swsenzavisualizzazione.GetValueOrDefault())
            {
                StringaStampa = "Apertura file Pdf...";
                Varie.ProcessStart(nomeFilePdf);
            }
        }
    }
}
