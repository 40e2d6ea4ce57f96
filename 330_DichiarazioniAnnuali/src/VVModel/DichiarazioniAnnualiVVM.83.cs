/*
 * Fills one CU 2019 cover page and adds it to a shared MergePdf collection. Text is written at
 * coordinate pairs onto a ClonePdf opened with the "FRONTESPIZIOCU2019" name. The data comes from
 * the cover record and from company and officeholder data that the provider loads for
 * this.annoredditi. A parameterless overload forwards null to another StampaCUSintetica2019
 * overload.
 */
using Controlli.Controlli.DataGridComboBoxColumn;
using Controlli.Controlli.DataGridControls;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.View;
using GestioneAnagrafica.CommessePM;
using GestioneAnagrafica.UserManagment;
using Libreria;
using Libreria.Controlli.ListView2;
using Libreria.Controlli.WPFT9;
using Libreria.Controlli.WPFT9.ComboBoxConSelezioneRicorsiva;
using Libreria.DataAccess;
using Libreria.Model;
using Libreria.View;
using Libreria.VVModel;
using Libreria.WS;
using Libreria.WS.ModelliWS;
using Libreria.WS.ModelloASTAT;
using Libreria.WS.ModelloCUD;
using Libreria.WS.ModelloCUSintetica;
using Libreria.WS.ModelloF24;
using Libreria.WS.ModelloF24Semplificato;
using Libreria.WS.ModelloIRAP;
using Libreria.WS.ModelloIVA2022P;
using Libreria.WS.ModelloIVA2023;
using Libreria.WS.ModelloIVA2024;
using Libreria.WS.ModelloIVA65;
using Libreria.WS.ModelloNETTOMENSILE;
using Libreria.WS.ModelloOPZIONI2020;
using Libreria.WS.ModelloPLIVA;
using Libreria.WS.ModelloPLIVA2021;
using Libreria.WS.ModelloPLIVA2022;
using Libreria.WS.ModelloPLIVA2023;
using Libreria.WS.ModelloPLIVA2024;
using Libreria.WS.ModelloRicevutaF24;
using Libreria.WS.ModelloRicevutaF24Semplificato;
using Libreria.WS.ModelloRichiesteCessazioni;
using Libreria.WS.ModelloStudiSettore;
using Libreria.WS.ModelloUNIEMENS;
using Libreria.WS.ModelloVariazioniFiscali;
using Libreria.WS.ModelloVM10;
using Libreria.WS.ModelloXF24;
using Libreria.WS.ModelloXF24Semplificato;
using LibreriaPDF;
using LibreriaWS;
using LibreriaWS.SBM;
using Main.Dati;
using System;
using System.Collections.Generic;
using System.Windows;
using DichiarazioniAnnuali.Delegati;
#nullable disable
namespace DichiarazioniAnnuali.VVModel
{
  public partial class DichiarazioniAnnualiVVM : ZENRELORModel
  {
    /// <summary>
    /// Needs non-null frontespizioCU and aziendadastampare, since their members are read without
    /// checks; each call adds exactly one page stream to collezionepdf.
    /// </summary>
    private void StampaFrontespizioCU2019(
      MergePdf collezionepdf,
      FrontespizioCU frontespizioCU,
      GestioneAnagrafica.Model.Aziende aziendadastampare)
    {
      ClonePdf clonePdf = new ClonePdf("FRONTESPIZIOCU2019");
      clonePdf.AggiuntiTesto(42, 10.0, this.scrivalternato(aziendadastampare.CodiceFiscale, 16));
      bool? swAnnullamento = frontespizioCU.swAnnullamento;
      bool flag1 = true;
      // The mark is written only for true: false fails the comparison and null fails HasValue, so
      // neither writes anything.
      if (swAnnullamento.GetValueOrDefault() == flag1 & swAnnullamento.HasValue)
        clonePdf.AggiuntiTesto(23, 13.0, "X");
      // The same local is reused for the substitution flag, so the annulment and substitution
      // boxes are marked independently and both may get an X.
      swAnnullamento = frontespizioCU.swSostituzione;
      bool flag2 = true;
      if (swAnnullamento.GetValueOrDefault() == flag2 & swAnnullamento.HasValue)
        clonePdf.AggiuntiTesto(46, 13.0, "X");
      Libreria.Model.aziendecarichprinevani outobj = (Libreria.Model.aziendecarichprinevani) null;
      // outobj is filled by this call and is read later only when an officeholder record comes
      // back.
      GestioneAnagrafica.Model.Anagrafica anagraficaCarica = this.provider.GetAnagraficaCarica(aziendadastampare.Id, out outobj, this.annoredditi);
      DichiarazioniAnnuali.Model.AziendaStampa aziendaStampa = this.provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, this.annoredditi);
      clonePdf.AggiuntiTesto(16, 16.0, aziendaStampa.CodiceFiscale);
      // Natural persons get surname and given name in two positions on the same row, while other
      // subjects get the single company name at the surname position.
      if (GestioneAnagrafica.Varie.PersonaFisica(aziendaStampa.TipoSoggetto))
      {
        clonePdf.AggiuntiTesto(16, 19.0, aziendaStampa.Cognome);
        clonePdf.AggiuntiTesto(45, 19.0, aziendaStampa.Nome);
      }
      else
        clonePdf.AggiuntiTesto(16, 19.0, aziendaStampa.RagionprineVane);
      clonePdf.AggiuntiTesto(16, 22.0, aziendaStampa.Telefono);
      clonePdf.AggiuntiTesto(34, 22.0, aziendaStampa.Email);
      if (anagraficaCarica != null)
      {
        clonePdf.AggiuntiTesto(16, 25.0, anagraficaCarica.CodiceFiscale);
        // outobj.Carica is read only inside this branch, so this line depends on the out value
        // being set whenever a record is returned.
        clonePdf.AggiuntiTesto(44, 25.0, outobj.Carica.ToString());
        clonePdf.AggiuntiTesto(16, 28.0, anagraficaCarica.Cognome);
        clonePdf.AggiuntiTesto(46, 28.0, anagraficaCarica.Nome);
      }
      clonePdf.AggiuntiTesto(20, 31.0, frontespizioCU.NumeroCertificazioni.ToString());
      clonePdf.AggiuntiTesto(32, 31.0, this.formattavalore(frontespizioCU.swCT));
      clonePdf.AggiuntiTesto(28, 34.0, frontespizioCU.CodiceFiscaleIntermediario);
      // A null commitment or date leaves bridator field empty, so no empty text is written.
      int? impegnoatrasmettere = frontespizioCU.ImpegnoATrasmettere;
      if (impegnoatrasmettere.HasValue)
        clonePdf.AggiuntiTesto(69, 36.0, frontespizioCU.ImpegnoATrasmettere.ToString());
      DateTime? dataImpegno = frontespizioCU.DataImpegno;
      if (dataImpegno.HasValue)
        clonePdf.AggiuntiTesto(23, 38.0, frontespizioCU.DataImpegno.Value.ToString("dd MM yyyy"));
      // The page is added only after every field is written, so the collection receives the
      // finished page.
      collezionepdf.AggiungiPdf(clonePdf.StreamPdf());
    }

    /// <summary>
    /// Passing null selects the other overload's behaviour for a missing argument.
    /// </summary>
    private MergePdf StampaCUSintetica2019() => this.StampaCUSintetica2019((string) null);
  }
}
