/*
 * Builds the internal-client contract PDF from the client's products and fees, manages the fee
 * editing commands, and opens the RT or channel-manager dialog from a pipe-separated link string.
 * It also filters the client list and prepares and runs the client print report. AllegatoProdotti
 * fills ListaProdottiContratto, lets the user pick rows in WPFContratto, then writes text onto two
 * template pages that MergePdf joins into one file. The fee methods share CanoneCorrente and
 * ProdottoCorrente, and every successful save or delete goes through DopoCanoni to reload the list
 * and end editing. FiltraClienti always rebuilds ListaClientiInterno from listaClientiCompleta, so
 * the filters do not compound across calls.
 */
using ClientiInterno.DataAccess;
using ClientiInterno.Model;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaPDF;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaWS.WSAttivazioni;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;

namespace ClientiInterno.VVModel;

public partial class ClientiInternoVVM : INotifyPropertyChanged
{
    public void AllegatoProdotti()
    {
        // Both dates start at 1 January of the current year. The loop below only moves the expiry
        // later and the start earlier. For example, a reference fee starting 2025-03-01 in 2024
        // sets the expiry to 2025-12-31, and a fallback fee starting 2021-05-01 sets the start to
        // 2021-05-01.
        ListaProdottiContratto = new ObservableCollection<ContrattiZENRELOR>();
        DataScadenzaCanone = new DateTime(DateTime.Now.Year, 1, 1);
        DataDecorrenzaContratto = new DateTime(DateTime.Now.Year, 1, 1);
        foreach (Prodottiinterno item in ListaProdottiInterno)
        {
            // ListaProdottiCanoni is replaced for each product, so after the loop it holds the
            // last product's fees. First() throws when a product has no fees. Because of the
            // ordering, primoCanone is the earliest fee.
            Prodotticanoni primoCanone = (ListaProdottiCanoni = new ObservableCollection<Prodotticanoni>(from x in provider.GetProdottiCanoni(item.Id)
                orderby x.Decorrenza
                select x))
                .First();
            // The reference fee is the first one that has an amount and starts this year or later.
            // With fees starting 2021 and 2025 and the current year 2024, the 2025 row is picked.
            // If none qualifies, the earliest fee is used, and bridator amount may still be null.
            Prodotticanoni canoneRiferimento = ListaProdottiCanoni.FirstOrDefault((Prodotticanoni x) => x.Importo.HasValue && x.Decorrenza.Year >= DateTime.Now.Year) ?? ListaProdottiCanoni.First();
            ContrattiZENRELOR contrattiZENRELOR = new ContrattiZENRELOR();
            contrattiZENRELOR.CodiceProdotto = item.CodiceArticolo;
            contrattiZENRELOR.DescrizioneProdotto = item.DescrizioneArticolo;
            contrattiZENRELOR.QuantitaProdotto = 1;
            // The quantity stays 1 unless IsNullOrZero rejects the first fee's quantity.
            if (!FunzioniNumeriche.IsNullOrZero(primoCanone.Quantita))
            {
                contrattiZENRELOR.QuantitaProdotto = primoCanone.Quantita.Value;
            }
            contrattiZENRELOR.ImportoLicenza = item.ImportoLicenza;
            contrattiZENRELOR.ImportoCanone = canoneRiferimento.Importo;
            // The printed fee date comes from the earliest fee, while the amount comes from the
            // reference fee, so the two can belong to different rows.
            contrattiZENRELOR.DataCanone = new DateTime?(primoCanone.Decorrenza.Date);
            contrattiZENRELOR.DataScadenza = item.DataScadenza;
            ListaProdottiContratto.Add(contrattiZENRELOR);
            // The comparison is against the running expiry, which is 31 December of some year
            // after the first raise. A later product whose fee starts inside that same year leaves
            // the expiry unchanged.
            if (canoneRiferimento.Decorrenza > DataScadenzaCanone)
            {
                DataScadenzaCanone = new DateTime(canoneRiferimento.Decorrenza.Year, 12, 31);
            }
            if (canoneRiferimento.Decorrenza < DataDecorrenzaContratto)
            {
                DataDecorrenzaContratto = canoneRiferimento.Decorrenza;
            }
        }
        PagamentoLicenza = ItemCorrente.CondizionePagamento;
        DataStampa = DateTime.Now.Date;
        IntestazioneContratto = "CONTRATTO DI LICENZA D’USO E FORNITURA DI SERVIZI  N ° ";
        WPFContratto finestraContratto = new WPFContratto(this);
        finestraContratto.ShowDialog();
        // Only an explicit false result aborts; a null DialogResult continues to the print.
        if (finestraContratto.DialogResult.HasValue && !finestraContratto.DialogResult.Value)
        {
            return;
        }
        // Nothing is printed when the user deselected every row in the dialog.
        if (ListaProdottiContratto.Count((ContrattiZENRELOR x) => x.swSelezione) == 0)
        {
            return;
        }
        Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(ItemCorrente.Anagrafica.Id);
        // The output folder is the StampeExport directory on the configured server share, written
        // as a UNC path.
        string cartella = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport";
        // The suggested name is "CTR-", the licence number, "-" and the company name. A null
        // return ends the method without printing.
        string nomeFile = Varie.SalvaFile(cartella, "CTR-" + ItemCorrente.LicenzaUso.ToString() + "-" + anagrafica.RagionprineVane, "PDF");
        if (nomeFile == null)
        {
            return;
        }
        // An existing file is deleted first. An IOException from the delete shows the message and
        // stops before any PDF work starts.
        if (File.Exists(nomeFile))
        {
            try
            {
                File.Delete(nomeFile);
            }
            catch (IOException)
            {
                System.Windows.MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
                return;
            }
        }
        // MergePdf collects page streams in the order they are added. The target file is written
        // only at MergeDocs.
        MergePdf mergePdf = new MergePdf(nomeFile);
        ClonePdf clonePdf = new ClonePdf("CONTRATTODNR01");
        clonePdf.CambiaCarattere("Courier", 18f);
        // The licence number is appended to the fixed heading before it is printed.
        IntestazioneContratto = IntestazioneContratto + ItemCorrente.LicenzaUso.ToString();
        clonePdf.RipristinaCarattere();
        clonePdf.AggiuntiTesto(6, 8, IntestazioneContratto, 0f, 2f, false);
        clonePdf.AggiuntiTesto(67, 10, ItemCorrente.CodiceClifor.ToString(), 0f, 6f, false);
        clonePdf.AggiuntiTesto(32, 11, anagrafica.RagionprineVane, 0f, 0f, false);
        clonePdf.AggiuntiTesto(32, 13, anagrafica.IndirizzoLegaleCompleto, 0f, 2f, false);
        clonePdf.AggiuntiTesto(32, 16, anagrafica.CapLegale, 0f, 4f, false);
        clonePdf.AggiuntiTesto(39, 16, anagrafica.LocalitaLegale, 0f, 4f, false);
        // The code from the municipality list is looked up by cadastral code and printed only when
        // a match exists.
        Comuni comuni = RicercaComuneProvider.ListaComuni.FirstOrDefault((Comuni x) => x.CodiceCatastale == anagrafica.ComuneLegale);
        if (comuni != null)
        {
            clonePdf.AggiuntiTesto(68, 16, comuni.CodiceAuto, 0f, 4f, false);
        }
        clonePdf.AggiuntiTesto(32, 18, anagrafica.PartitaIva, 0f, 6f, false);
        clonePdf.AggiuntiTesto(43, 18, anagrafica.CodiceFiscale, 0f, 6f, false);
        // The first phone number is padded to 12 characters before printing.
        clonePdf.AggiuntiTesto(32, 20, FunzioniStringhe.PadRight(anagrafica.NumeroTelefono1, 12), 0f, 5f, false);
        clonePdf.CambiaCarattere("Courier", 8f);
        // Only the first address of a semicolon-separated email list is printed.
        if (!string.IsNullOrEmpty(anagrafica.IndirizzoEmail))
        {
            string[] indirizziEmail = anagrafica.IndirizzoEmail.Split(";");
            clonePdf.AggiuntiTesto(51, 20, indirizziEmail[0], 0f, 5f, false);
        }
        int riga = 0;
        decimal totaleLicenze = default(decimal);
        decimal totaleCanoni = default(decimal);
        // Selected products take consecutive template rows starting at 30, one row each. Their
        // licence and fee amounts accumulate into the totals printed at row 44.
        foreach (ContrattiZENRELOR contratto in ListaProdottiContratto.Where((ContrattiZENRELOR x) => x.swSelezione))
        {
            // riga counts every line written so far, which lets the body lines below continue
            // right after the last product row.
            int posizione = 30 + riga;
            clonePdf.CambiaCarattere("Courier", 6f);
            clonePdf.AggiuntiTesto(7, posizione, contratto.CodiceProdotto, 0f, 5f, false);
            clonePdf.AggiuntiTesto(14, posizione, contratto.DescrizioneProdotto, 0f, 5f, false);
            clonePdf.AggiuntiTesto(40, posizione, contratto.QuantitaProdotto.ToString("####0"), 2f, 6f, true);
            clonePdf.CambiaCarattere("Courier", 8f);
            clonePdf.AggiuntiTesto(55, posizione, FunzioniNumeriche.ToDecimal(contratto.ImportoLicenza).ToString("####0.00"), 0f, 5f, true);
            if (!FunzioniNumeriche.IsNullOrZero(contratto.DataCanone))
            {
                clonePdf.AggiuntiTesto(56, posizione, contratto.DataCanone.Value.ToShortDateString(), 2f, 6f, false);
            }
            clonePdf.AggiuntiTesto(70, posizione, FunzioniNumeriche.ToDecimal(contratto.ImportoCanone).ToString("####0.00"), 0f, 5f, true);
            totaleLicenze += FunzioniNumeriche.ToDecimal(contratto.ImportoLicenza);
            totaleCanoni += FunzioniNumeriche.ToDecimal(contratto.ImportoCanone);
            riga++;
        }
        // Each non-empty body text takes the next free row. With 3 products on rows 30–32 and
        // CorpoContratto1 empty, CorpoContratto2 lands on row 33.
        if (!string.IsNullOrEmpty(CorpoContratto1))
        {
            int posizioneCorpo1 = 30 + riga;
            clonePdf.CambiaCarattere("Courier", 6f);
            clonePdf.AggiuntiTesto(14, posizioneCorpo1, CorpoContratto1, 0f, 5f, false);
            riga++;
        }

        if (!string.IsNullOrEmpty(CorpoContratto2))
        {
            int posizioneCorpo2 = 30 + riga;
            clonePdf.CambiaCarattere("Courier", 6f);
            clonePdf.AggiuntiTesto(14, posizioneCorpo2, CorpoContratto2, 0f, 5f, false);
            riga++;
        }

        if (!string.IsNullOrEmpty(CorpoContratto3))
        {
            int posizioneCorpo3 = 30 + riga;
            clonePdf.CambiaCarattere("Courier", 6f);
            clonePdf.AggiuntiTesto(14, posizioneCorpo3, CorpoContratto3, 0f, 5f, false);
            riga++;
        }
        // The totals row is fixed at 44, however many product and body lines were written.
        clonePdf.CambiaCarattere("Courier", 8f);
        clonePdf.AggiuntiTesto(55, 44, totaleLicenze.ToString("####0.00"), 0f, 5f, true);
        clonePdf.AggiuntiTesto(70, 44, totaleCanoni.ToString("####0.00"), 0f, 5f, true);
        if (!string.IsNullOrEmpty(PagamentoLicenza))
        {
            // First() throws if the payment code or billing type is missing from bridator lookup list.
            TipiPagamenti tipiPagamenti = ListaTipiPagamento.First((TipiPagamenti x) => x.Codice == PagamentoLicenza);
            // The same payment description is written in two places on the template.
            clonePdf.AggiuntiTesto(30, 48, tipiPagamenti.Descrizione, 0f, 0f, false);
            clonePdf.AggiuntiTesto(25, 50, tipiPagamenti.Descrizione, 0f, 6f, false);
        }
        if (!string.IsNullOrEmpty(ItemCorrente.TipoFatturazione))
        {
            Tabelle tabelle = ListaTipiFatturazione.First((Tabelle x) => x.Codice == ItemCorrente.TipoFatturazione);
            clonePdf.AggiuntiTesto(60, 50, tabelle.Descrizione, 0f, 6f, false);
        }
        // The expiry, start and print dates are printed field by field so each part lands in bridator
        // own box on the template.
        clonePdf.AggiuntiTesto(22, 56, FunzioniStringhe.StringaAlternata(DataScadenzaCanone.Day.ToString("00")), 0f, 4f, false);
        clonePdf.AggiuntiTesto(25, 56, FunzioniStringhe.StringaAlternata(DataScadenzaCanone.Month.ToString("00")), 0f, 4f, false);
        clonePdf.AggiuntiTesto(29, 56, FunzioniStringhe.StringaAlternata(DataScadenzaCanone.Year.ToString("0000")), 0f, 4f, false);
        clonePdf.AggiuntiTesto(22, 58, FunzioniStringhe.StringaAlternata(DataDecorrenzaContratto.Day.ToString("00")), 0f, 6f, false);
        clonePdf.AggiuntiTesto(25, 58, FunzioniStringhe.StringaAlternata(DataDecorrenzaContratto.Month.ToString("00")), 0f, 6f, false);
        clonePdf.AggiuntiTesto(29, 58, FunzioniStringhe.StringaAlternata(DataDecorrenzaContratto.Year.ToString("0000")), 0f, 6f, false);
        clonePdf.AggiuntiTesto(11, 61, FunzioniStringhe.StringaAlternata(DataStampa.Day.ToString("00")), 0f, 4f, false);
        clonePdf.AggiuntiTesto(15, 61, FunzioniStringhe.StringaAlternata(DataStampa.Month.ToString("00")), 0f, 4f, false);
        clonePdf.AggiuntiTesto(18, 61, FunzioniStringhe.StringaAlternata(DataStampa.Year.ToString("0000")), 0f, 4f, false);
        // The first page is streamed into the merge before the second template is opened, which
        // keeps the page order.
        mergePdf.AggiungiPdf(clonePdf.StreamPdf());
        // The second page only carries the print date, split into day, month and year, at rows 57
        // and 62.
        ClonePdf clonePdfSecondaPagina = new ClonePdf("CONTRATTODNR02");
        clonePdfSecondaPagina.AggiuntiTesto(10, 57, FunzioniStringhe.StringaAlternata(DataStampa.Day.ToString("00")), 0f, 6f, false);
        clonePdfSecondaPagina.AggiuntiTesto(14, 57, FunzioniStringhe.StringaAlternata(DataStampa.Month.ToString("00")), -2f, 6f, false);
        clonePdfSecondaPagina.AggiuntiTesto(17, 57, FunzioniStringhe.StringaAlternata(DataStampa.Year.ToString("0000")), 0f, 6f, false);
        clonePdfSecondaPagina.AggiuntiTesto(10, 62, FunzioniStringhe.StringaAlternata(DataStampa.Day.ToString("00")), 0f, 6f, false);
        clonePdfSecondaPagina.AggiuntiTesto(14, 62, FunzioniStringhe.StringaAlternata(DataStampa.Month.ToString("00")), -2f, 6f, false);
        clonePdfSecondaPagina.AggiuntiTesto(17, 62, FunzioniStringhe.StringaAlternata(DataStampa.Year.ToString("0000")), 0f, 6f, false);
        mergePdf.AggiungiPdf(clonePdfSecondaPagina.StreamPdf());
        // MergeDocs writes the file, and only after that is it opened with the default viewer.
        mergePdf.MergeDocs();
        Varie.ProcessStart(nomeFile);
    }

	public bool ProdottoDuplicato(Articoli articolo)
	{
		// A product counts as a duplicate if bridator article is already among the client's products,
		// compared by article id.
		bool result = false;
		// An empty product list leaves result false. The loop stops at the first match.
		foreach (Prodottiinterno prodottiInterno in ListaProdottiInterno)
		{
			if (articolo.Id == prodottiInterno.IdArticoli)
			{
				result = true;
				break;
			}
		}
		return result;
	}

	public void DisabilitazioneCommandProdotti()
	{
		// Each product command is disposed only when it exists.
		if (AggiornaCommandProdotti != null)
		{
			AggiornaCommandProdotti.Dispose();
		}
		if (CancellaCommandProdotti != null)
		{
			CancellaCommandProdotti.Dispose();
		}
	}

	public void DisabilitazioneCommand()
    {
        // There is no null check here, so this must only run after AbilitazioneCommand has created
        // both commands.
        AggiornaCommand.Dispose();
        CancellaCommand.Dispose();
    }

	public void AbilitazioneCommand()
	{
		// Each call builds new command instances, whose enabled state comes from
		// AbilitaAggiornaCommand and AbilitaCancellaCommand.
		AggiornaCommand = new DelegateCommand((object o) => Aggiorna(), (object o) => AbilitaAggiornaCommand());
		CancellaCommand = new DelegateCommand((object o) => Cancella(), (object o) => AbilitaCancellaCommand());
	}

	public void GetProdottiCanoni()
	{
		// This needs ProdottoCorrente to be set. The result replaces the whole fee list.
		ListaProdottiCanoni = provider.GetProdottiCanoni(ProdottoCorrente.Id);
	}

	public void AggiungiCanoni()
	{
		// A fee can only be added to a product that has already been saved, meaning a non-zero Id.
		if (ProdottoCorrente.Id != 0)
		{
			CanoneCorrente = new Prodotticanoni();
			// The new fee is linked to the product by id and starts with an empty billing status.
			// Editing is unlocked and focus moves to the start-date box.
			CanoneCorrente.IdProdottiInterno = ProdottoCorrente.Id;
			CanoneCorrente.StatoFatturazione = "";
			CanoneCorrenteModificabile = true;
			// The null-forgiving operator only silences the compiler. A null UCProdotti still
			// throws here.
			UCProdotti!.txtDecorrenzacanone.Focus();
		}
	}

	public void AggiornaCanoni()
	{
		// The list is refreshed only when the provider reports success. On failure CanoneCorrente
		// stays as it is, so the user can retry.
		if (provider.AggiornaCanoni(CanoneCorrente))
		{
			DopoCanoni();
		}
	}

	public void CancellaCanoni()
	{
		// No is the default button. Because of short-circuit evaluation, the provider is called
		// only after Yes.
		if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) != MessageBoxResult.No && provider.CancellaCanoni(CanoneCorrente))
		{
			DopoCanoni();
		}
	}

	public void DopoCanoni()
	{
		// DopoCanoni reloads the fees for ProdottoCorrente, locks editing and clears the
		// selection, which also disables the update and delete commands.
		GetProdottiCanoni();
		CanoneCorrenteModificabile = false;
		CanoneCorrente = null;
	}

	internal void VisualizzaCollegamento(object? oggettocollegato)
	{
		// A null or non-DatiCollegamento argument gives null here, which throws at the Split.
		DatiCollegamento datiCollegamento = oggettocollegato as DatiCollegamento;
		string[] array = datiCollegamento.Valori.Split("|");
		switch (datiCollegamento.Tipo)
		{
			// RT layout: 0 type, 1 structure id with an optional "Str:" prefix, 2 section with an
			// optional "Sez:" prefix, 3 serial, 4 model, 5 IP, 6 port, 8 copies, 9 quantity flag.
			// Index 7 is never read. At least 10 fields are required, and 10–12 are optional
			// flags.
			case "RT":
				RTCorrente = new Model.RT();
				RTCorrente.RTTipo = array[0];
				if (!string.IsNullOrEmpty(array[1]))
				{
					if (array[1].StartsWith("Str:"))
					{
						array[1] = array[1].Substring(4);
					}
					RTCorrente.IdStrutturaRicettiva = array[1];
				}
				if (!string.IsNullOrEmpty(array[2]))
				{
					if (array[2].StartsWith("Sez:"))
					{
						array[2] = array[2].Substring(4);
					}
					RTCorrente.Sezionale = array[2];
				}
				RTCorrente.RTMatricola = array[3];
				RTCorrente.RTModello = array[4];
				RTCorrente.RTIndirizzoIP = array[5];
				RTCorrente.RTPorta = array[6];
				if (!string.IsNullOrEmpty(array[8]))
				{
					if (array[8].StartsWith("Copie:"))
					{
						array[8] = array[8].Substring(6);
					}
					// After removing an optional "Copie:" prefix, "Copie:2" gives 2. Non-numeric
					// text makes Convert.ToInt32 throw.
					RTCorrente.RTNumeroCopie = Convert.ToInt32(array[8]);
				}
				RTCorrente.RTStampaQuantita = false;
				if (array[9].ToLower() == "qta")
				{
					RTCorrente.RTStampaQuantita = true;
				}
				RTCorrente.RTArrotondamento = false;
				RTCorrente.RTRidotto = false;
				RTCorrente.RTPausa = false;
				// Each optional flag is matched without regard to case, and only when that
				// position exists, so older strings with 10 fields still load.
				if (array.Count() > 10 && !string.IsNullOrEmpty(array[10]) && array[10].ToLower() == "arr")
				{
					RTCorrente.RTArrotondamento = true;
				}
				if (array.Count() > 11 && !string.IsNullOrEmpty(array[11]) && array[11].ToLower() == "ridotto")
				{
					RTCorrente.RTRidotto = true;
				}
				if (array.Count() > 12 && !string.IsNullOrEmpty(array[12]) && array[12].ToLower() == "pci")
				{
					RTCorrente.RTPausa = true;
				}
				new WPFRT(this).ShowDialog();
				return;
			// CM layout: 0 type, 1 user, 2 password, 3 hotel code, 4 two-way flag, where "true" in
			// any case turns it on. Other Tipo values open nothing.
			case "CM":
				ChannelCorrente = new CM();
				ChannelCorrente.TipoChannelManager = array[0];
				ChannelCorrente.UtenteChannelManager = array[1];
				ChannelCorrente.PasswordChannelManager = array[2];
				ChannelCorrente.CodiceHotelChannelManager = array[3];
				ChannelCorrente.sw2Vie = false;
				if (array[4].ToLower() == "true")
				{
					ChannelCorrente.sw2Vie = true;
				}
				new WPFChannelManager(this).ShowDialog();
				break;
		}
	}

	private bool AbilitaNuovoCommandCanoni()
	{
		// A new fee needs a selected product that has been saved.
		if (ProdottoCorrente == null || ProdottoCorrente.Id == 0)
		{
			return false;
		}
		return true;
	}

	private bool AbilitaAggiornaCommandCanoni()
	{
		if (ProdottoCorrente == null)
		{
			return false;
		}
		if (CanoneCorrente == null)
		{
			return false;
		}
		// IsDuplicate is cleared before IsValid is read, so the result reflects validation with no
		// duplicate flag set.
		CanoneCorrente.IsDuplicate = false;
		// The if below never changes result, which always equals IsValid.
		bool result = CanoneCorrente.IsValid;
		if (!CanoneCorrente.IsValid)
		{
			result = false;
		}
		return result;
	}

	private bool AbilitaCancellaCommandCanoni()
	{
		if (ProdottoCorrente == null)
		{
			return false;
		}
		if (CanoneCorrente == null)
		{
			return false;
		}
		if (ControlloCommandCanoni())
		{
			return true;
		}
		return false;
	}

	private bool ControlloCommandCanoni()
	{
		// Only a fee already stored, with a non-zero Id, can be deleted. The caller has already
		// checked that CanoneCorrente is not null.
		if (CanoneCorrente.Id == 0)
		{
			return false;
		}
		return true;
	}

	internal void FiltraClienti()
	{
		// Nothing happens until the full list has been loaded.
		if (listaClientiCompleta == null)
		{
			return;
		}
		if (!string.IsNullOrEmpty(StringaVaiA))
		{
			switch (TipoRicercaAnagrafica.Codice)
			{
				case "R":
					// Name and internal-search matching is a case-insensitive substring test. For
					// example, "ros" matches "ROSSI SRL".
					ListaClientiInterno = new ObservableCollection<Model.ClientiInterno>(from cliente in listaClientiCompleta
																						 where cliente.Anagrafica.RagionprineVane.ToUpper().Contains(StringaVaiA.ToUpper())
																						 orderby cliente.Anagrafica.RagionprineVane
																						 select cliente);
					break;
				case "I":
					ListaClientiInterno = new ObservableCollection<Model.ClientiInterno>(from cliente in listaClientiCompleta
																						 where cliente.Anagrafica.RicercaInterna.ToUpper().Contains(StringaVaiA.ToUpper())
																						 orderby cliente.Anagrafica.RicercaInterna
																						 select cliente);
					break;
				case "L":
					// Text that is not a valid short leaves licenza at 0, so only clients with
					// licence 0 are listed.
					short licenza = 0;
					short.TryParse(StringaVaiA, out licenza);
					ListaClientiInterno = new ObservableCollection<Model.ClientiInterno>(from cliente in listaClientiCompleta
																						 where cliente.LicenzaUso == licenza
																						 orderby cliente.Anagrafica.RicercaInterna
																						 select cliente);
					break;
			}
		}
		else
		{
			// Without search text the whole list is kept, sorted by the field of the chosen search
			// type. An unknown code leaves ListaClientiInterno as it was.
			switch (TipoRicercaAnagrafica.Codice)
			{
				case "R":
					ListaClientiInterno = new ObservableCollection<Model.ClientiInterno>(from o in listaClientiCompleta
																						 orderby o.Anagrafica.RagionprineVane
																						 select o);
					break;
				case "I":
					ListaClientiInterno = new ObservableCollection<Model.ClientiInterno>(from o in listaClientiCompleta
																						 orderby o.Anagrafica.RicercaInterna
																						 select o);
					break;
				case "L":
					ListaClientiInterno = new ObservableCollection<Model.ClientiInterno>(from o in listaClientiCompleta
																						 orderby o.LicenzaUso
																						 select o);
					break;
			}
		}
		// The date filter applies on top of the result above. It keeps clients with no contract
		// expiry or an expiry on or after DataElenco.
		if (DataElenco.HasValue)
		{
			ListaClientiInterno = new ObservableCollection<Model.ClientiInterno>(from x in ListaClientiInterno
																				 where !x.DataScadenzaContratto.HasValue || x.DataScadenzaContratto >= DataElenco
																				 select x);
		}
	}

	internal void VediPageStampa()
    {
        // The print filters are reset to their defaults on every visit, before the print page is
        // shown.
        EsercizioFE          = DateTime.Now.Year;
        swSoloFE             = true;
        swNoXML              = false;
        TipoCollegamentoFiltro = "RT";
        TipoRTFiltro         = string.Empty;
        TipoFrameWork        = null;
        TipoChannelFiltro    = string.Empty;
        swEscludiEmulatore   = true;
        swEscludiDuplicati   = true;
        StampaModelloRT      = string.Empty;
        InfoPage.VediPage<UCClientiInternoStampa>(ListaUC, this);
    }

	internal void EsciPageStampa()
	{
		InfoPage.EsciPage(ListaUC);
	}

	internal void StampaClienti()
	{
		// The provider receives this view model and reads the print filters from it. The rows are
		// then sorted by DescrizioneOrdinamento for the report.
		ListaClientiStampa = provider.GetClientiStampa(this);
		ListaClientiStampa = new ObservableCollection<Stampa>(from x in ListaClientiStampa
															  orderby x.DescrizioneOrdinamento
															  select x);
		List<ParametriReport> parametri = new List<ParametriReport>
        {
            new ParametriReport
            {
                // The client count passed to the report comes from ClientiStampa, not from the
                // number of rows fetched.
                Nome = "numeroclienti",
                Valore = ClientiStampa.ToString()
            }
        };
		new ElsatixRepo("ClientiInterno", ListaClientiStampa, "ClientiInterno.rdlc", parametri).Show();
	}
}
