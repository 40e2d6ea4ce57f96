/*
 * Fills the 2024 CU cover-page PDF template with the declaring company's data and adds it to a
 * merge collection. It writes the tax code and the cancel/replace flags, then the declarant and
 * legal-representative details loaded from the provider for annoredditi. It also writes the
 * certification count, the intermediary and the commitment data. A parameterless overload builds
 * the summary CU by passing null to the other overload.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model.Prospetti730;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using System.Collections.Generic;
using System.Linq.Expressions;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.VVModel;

public partial class DichiarazioniAnnualiVVM : ZENRELORModel {

    private void StampaFrontespizioCU2024(MergePdf collezionepdf, Model.FrontespizioCU frontespizioCU, Aziende aziendadastampare) {
      ClonePdf pdf = new ClonePdf("FRONTESPIZIOCU2024");
      pdf.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
      // GetValueOrDefault treats a null flag as false, so an unset flag leaves the box empty.
      if (frontespizioCU.swAnnullamento.GetValueOrDefault())
        pdf.AggiuntiTesto(23, 13, "X");
      if (frontespizioCU.swSostituzione.GetValueOrDefault())
        pdf.AggiuntiTesto(46, 13, "X");
      Libreria.Model.aziendecarichprinevani carica = null;
      // The out parameter carica is read only inside the block that runs when an anagrafica is
      // returned.
      Anagrafica datianagraficiCarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out carica, annoredditi);
      Model.AziendaStampa azienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);

      pdf.AggiuntiTesto(16, 16, azienda.CodiceFiscale);
      // A natural person gets surname and name in two fields; any other subject gets the company
      // name in one field.
      if (Varie.PersonaFisica(azienda.TipoSoggetto)) {
        pdf.AggiuntiTesto(16, 19, azienda.Cognome);
        pdf.AggiuntiTesto(45, 19, azienda.Nome);
      }
      else
        pdf.AggiuntiTesto(16, 19, azienda.RagionprineVane);
      pdf.AggiuntiTesto(16, 22, azienda.Telefono);
      pdf.AggiuntiTesto(34, 22, azienda.Email);
      if (datianagraficiCarica != null) {
        pdf.AggiuntiTesto(16, 25, datianagraficiCarica.CodiceFiscale);
        pdf.AggiuntiTesto(44, 25, (carica.Carica.ToString()));
        pdf.AggiuntiTesto(16, 28, datianagraficiCarica.Cognome);
        pdf.AggiuntiTesto(46, 28, datianagraficiCarica.Nome);
      }
      pdf.AggiuntiTesto(20, 31, frontespizioCU.NumeroCertificazioni.ToString());
      pdf.AggiuntiTesto(32, 31, formattavalore(frontespizioCU.swCT));
      pdf.AggiuntiTesto(28, 34, frontespizioCU.CodiceFiscaleIntermediario);
      if (frontespizioCU.ImpegnoATrasmettere != null)
        pdf.AggiuntiTesto(69, 36, frontespizioCU.ImpegnoATrasmettere.ToString());
      if (frontespizioCU.DataImpegno != null)
        pdf.AggiuntiTesto(23, 38, frontespizioCU.DataImpegno.Value.ToString("dd MM yyyy"));
      // The page is appended only after all its text has been added.
      collezionepdf.AggiungiPdf(pdf.StreamPdf());
    }

    private MergePdf StampaCUSintetica2024() {
      return StampaCUSintetica2024(null);
    }

  }
