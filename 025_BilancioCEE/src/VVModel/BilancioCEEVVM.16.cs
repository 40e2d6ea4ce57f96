/*
 * Maintains balance-sheet taxonomies from the view model: it copies mapping rows from one taxonomy
 * code to another, edits a notes taxonomy entry with its per-year row, imports XBRL linkbase and
 * schema files, and switches pages. Data flows from dialogs and the in-memory lists
 * (ListaTassonomie, ListaTipoBilancio, ListaTassonomieEsercizi, ListaTassonomiaNI,
 * ListaTassonomiaNIEsercizio) to the provider's read, delete and save calls. TaxModifica and
 * TaxAnnoModifica are shared between LeggiTassonominaNi, which fills them, and
 * AggiornaTassononiaNi, which saves them and stores the "Precedente" defaults used by the next
 * read. ImportaTassonomiaNI runs its passes in a fixed order: locators, then labels, then period
 * types. The commands built in VegiPageProfili are the ones EsciPage disposes.
 */
using System.Collections.ObjectModel;
using System;
using System.Linq;
using BilancioCEE.Model;
using Raccorditassonomia = LibreriaContabilita.Model.Raccorditassonomia;
using Libreria.GestioneTabelle;
using System.Windows;
using Controlli;
using Controlli.Command;

namespace BilancioCEE.VVModel
{
  public partial class BilancioCEEVVM
  {
    /// <summary>
    /// Asks for an origin and a new taxonomy code and copies every mapping of the origin onto the
    /// new code. Positive and negative links are redirected to the new taxonomy's rows that have
    /// the same structure and description. The new code's existing mappings are deleted first.
    /// </summary>
    public void NuovoRaccordo()
    {
      string raccordoorigine = string.Empty;
      string raccordonuova = string.Empty;

      InputBox input = new InputBox("Tassonomia origine", TipoTexbox.Alfabetico, 10);
      input.ShowDialog();
      // An empty answer to either prompt ends the method before anything is read or deleted.
      if (string.IsNullOrEmpty(input.Valore.ToString())) return;
      raccordoorigine = input.Valore.ToString();
      input = new InputBox("Tassonomia nuova", TipoTexbox.Alfabetico, 10);
      input.ShowDialog();
      if (string.IsNullOrEmpty(input.Valore.ToString())) return;
      raccordonuova = input.Valore.ToString();
      // Both codes are upper-cased after input, so typing "ab" gives "AB". The == comparisons
      // below then match only codes stored in upper case.
      raccordoorigine = raccordoorigine.ToUpper();
      raccordonuova = raccordonuova.ToUpper();
      

      if (MessageBox.Show("Confermi la creazione del raccordo " + raccordonuova.Trim() + " dal raccordo " + raccordoorigine, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.No) return;

      // The origin rows resolve the links found in the copied mappings, and the new rows are the
      // candidate targets for those links.
      ObservableCollection<Tassonomiabilanci> listaorigine = new ObservableCollection<Tassonomiabilanci>(ListaTassonomie.Where(x => x.Tassonomia == raccordoorigine));
      ObservableCollection<Tassonomiabilanci> listanuova = new ObservableCollection<Tassonomiabilanci>(ListaTassonomie.Where(x => x.Tassonomia == raccordonuova));

      // First throws if either code is missing from ListaTipoBilancio. That happens after the
      // confirmation but before any mapping is deleted.
      int idtassonomianuova = ListaTipoBilancio.First(x => x.Codice == raccordonuova).Id;
      int idtassonomiaorigine = ListaTipoBilancio.First(x => x.Codice == raccordoorigine).Id;

      // Reads the origin's mappings before the delete below runs.
      ObservableCollection<Raccorditassonomia> listaraccordi = provider.LeggiRaccordi(idtassonomiaorigine, 0);
      // Because the new code's mappings are removed before the copy, running this twice for the
      // same pair replaces the rows instead of doubling them.
      provider.CancellaRaccordi(ListaTipoBilancio.First(x => x.Codice == raccordonuova).Id);
      foreach (Raccorditassonomia riga in listaraccordi)
      {
        Raccorditassonomia nuova = new Raccorditassonomia();
        // Copies the origin row's properties into a fresh object. Id and IdTassonomia are then
        // overwritten so the saved row belongs to the new taxonomy.
        Libreria.GestioneDB.CopiaProprieta(riga, nuova);
        nuova.Id = 0;
        nuova.IdTassonomia = idtassonomianuova;
        // A null or zero link means "no link" and is copied unchanged.
        if ( !Libreria.FunzioniNumeriche.IsNullOrZero(nuova.IdTassonomiaNegativo))
        {
          // The linked id must be a row of the origin taxonomy in ListaTassonomie, otherwise First
          // throws.
          Tassonomiabilanci cercola = listaorigine.First(x => x.Id == nuova.IdTassonomiaNegativo);
          // The target is matched on Tipo, the five level fields and Descrizione together. An
          // origin row whose description differs by even one character from its counterpart in the
          // new taxonomy finds no match.
          Tassonomiabilanci cercoa = listanuova.FirstOrDefault(x => x.Tassonomia == raccordonuova && x.Tipo == cercola.Tipo && x.LivelloA == cercola.LivelloA && x.LivelloI == cercola.LivelloI &&
            x.LivelloNum == cercola.LivelloNum && x.LivelloLet == cercola.LivelloLet && x.LivelloRigo == cercola.LivelloRigo && x.Descrizione == cercola.Descrizione);
          // With no match the link is cleared to null, so the copied mapping keeps only the sides
          // that could be translated.
          if (cercoa != null)
            nuova.IdTassonomiaNegativo = cercoa.Id;
          else
            nuova.IdTassonomiaNegativo = null;
        }
        // Same translation as above, for the positive link.
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(nuova.IdTassonomiaPositivo))
        {
          Tassonomiabilanci cercola = listaorigine.First(x => x.Id == nuova.IdTassonomiaPositivo);
          Tassonomiabilanci cercoa = listanuova.FirstOrDefault(x => x.Tassonomia == raccordonuova && x.Tipo == cercola.Tipo && x.LivelloA == cercola.LivelloA && x.LivelloI == cercola.LivelloI &&
            x.LivelloNum == cercola.LivelloNum && x.LivelloLet == cercola.LivelloLet && x.LivelloRigo == cercola.LivelloRigo && x.Descrizione == cercola.Descrizione);
          if (cercoa != null)
            nuova.IdTassonomiaPositivo = cercoa.Id;
          else
            nuova.IdTassonomiaPositivo = null;
        }
        // Each translated row is saved on its own, inside the loop.
        provider.AggiornaRaccordo(nuova);
      }
      MessageBox.Show("Fine creazione nuovi raccordi", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
    }

    /// <summary>
    /// Loads the notes entry whose XBRL name matches XBRL, ignoring case, together with its row for
    /// Esercizio. When the entry is missing, it prepares blank objects. Empty fields are prefilled
    /// with the values of the last save.
    /// </summary>
    internal void LeggiTassonominaNi()
    {
      XBRL = XBRL.Trim();
      TaxModifica = ListaTassonomiaNI.FirstOrDefault(x => x.TassonomiaXblr.ToUpper() == XBRL.ToUpper());
      if (TaxModifica != null)
      {
        // An existing entry without a row for this year gets a new, unsaved one linked to it.
        TaxAnnoModifica = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdTassonomiaNi == TaxModifica.Id && x.Anno == Esercizio);
        if (TaxAnnoModifica == null)
        {
          TaxAnnoModifica = new Tassonomianiesercizio();
          TaxAnnoModifica.Anno = Esercizio;
          TaxAnnoModifica.IdTassonomiaNi = TaxModifica.Id;
        }
        // Only empty or zero fields take the previous defaults, so values already stored are never
        // overwritten here.
        if (string.IsNullOrEmpty(TaxModifica.TipoValore)) TaxModifica.TipoValore = TipoValorePrecedente;
        if (Libreria.FunzioniNumeriche.IsNullOrZero(TaxAnnoModifica.IdProspetto)) TaxAnnoModifica.IdProspetto = IdProspettoPrecedente;
        if (string.IsNullOrEmpty(TaxAnnoModifica.Tipo)) TaxAnnoModifica.Tipo = TipoImportoPrecedente;
        if (Libreria.FunzioniNumeriche.IsNullOrZero(TaxAnnoModifica.RigaTotale)) TaxAnnoModifica.RigaTotale = RigaTotalePrecedente;
        if (Libreria.FunzioniNumeriche.IsNullOrZero(TaxAnnoModifica.RigaTotaleAnnoPrecedente)) TaxAnnoModifica.RigaTotaleAnnoPrecedente = RigaTotaleAPPrecedente;
        if (Libreria.FunzioniNumeriche.IsNullOrZero(TaxAnnoModifica.TotaleRigo)) TaxAnnoModifica.TotaleRigo = TotaleRigoPrecedente;
      }
      else
      {
        // An unknown name starts a new entry. IdTassonomiaNi on the year row is filled in at save
        // time by AggiornaTassononiaNi.
        TaxModifica = new Tassonomiani();
        TaxModifica.TassonomiaXblr = XBRL;
        TaxAnnoModifica = new Tassonomianiesercizio();
        TaxAnnoModifica.Anno = Esercizio;
      }
      // Moves keyboard focus to the link combo box of the editing control.
      UCBLTSNIM.cbxCollega.Focus();
    }

    public void AggiornaTassononiaNi()
    {
      // The note entry is saved first so that bridator Id, then copied into the year row, is the one
      // assigned by the save for a new entry.
      provider.AggiornaTassonomiaNi(TaxModifica);
      TaxAnnoModifica.IdTassonomiaNi = TaxModifica.Id;
      provider.AggiornaTassonomiaNiEsercizi(TaxAnnoModifica);
      // The values just saved become the defaults that LeggiTassonominaNi applies to the next
      // entry's empty fields.
      TipoValorePrecedente = TaxModifica.TipoValore;
      IdProspettoPrecedente = TaxAnnoModifica.IdProspetto;
      TipoImportoPrecedente = TaxAnnoModifica.Tipo;
      RigaTotalePrecedente = TaxAnnoModifica.RigaTotale;
      RigaTotaleAPPrecedente = TaxAnnoModifica.RigaTotaleAnnoPrecedente;
      TotaleRigoPrecedente = TaxAnnoModifica.TotaleRigo;
      // Clears the name and both edit objects, ready for the next entry.
      XBRL = string.Empty;
      TaxModifica = new Tassonomiani();
      TaxAnnoModifica = new Tassonomianiesercizio();
    }

    /// <summary>
    /// Loads one taxonomy file and, by tipo, updates the rows for TipoBilancio and Esercizio in
    /// memory only. "cal" sets weights and "lab" sets descriptions, while "pre" and "gen" do
    /// nothing after loading. No provider call is made here.
    /// </summary>
    private void LetturaXml(string cartellatassonomia, string nomefile, string tipo, string sezione, int nrordine)
    {
      string direzione = cartellatassonomia + "\\" + nomefile;
      Tassonomiabilanci rigotassonomie = new Tassonomiabilanci();
      Tassonomiabilanciesercizi rigoesercizio = new Tassonomiabilanciesercizi();

      
      System.Xml.XmlDataDocument xmldoc = new System.Xml.XmlDataDocument();
      // With a null resolver, external references in the file are not fetched while it loads.
      xmldoc.XmlResolver = null;
      System.IO.FileStream fs = new System.IO.FileStream(direzione, System.IO.FileMode.Open, System.IO.FileAccess.Read);
      xmldoc.Load(fs);
      

      switch (tipo)
      {
        case "pre":
          break;

          case "cal":
          int numcal = 0;
          // Walks three levels: the document's children, their children, and the elements under
          // those, where the arcs sit.
          foreach (System.Xml.XmlNode node in xmldoc)     //linkbase
          {
            foreach (System.Xml.XmlNode nodes in node)   //calculationlink
            {
              foreach (System.Xml.XmlNode nodess in nodes)   //calculationarc
              {
                if (nodess.Name == "calculationArc")
                {
                  // Counts every calculationArc, whether or not a row is matched, so the total
                  // shown can differ from the rows present.
                  numcal++;
                  rigoesercizio = null;
                  int pesoarc = 0;
                  foreach (System.Xml.XmlAttribute attribute in nodess.Attributes)
                  {
                    switch (attribute.Name)
                    {
                      case "xlink:to":
                        string tasssonomiaxblr = attribute.Value;
                        // Strips the prefix, for example "itcc-ci_Name" becomes "Name", to match
                        // TassonomiaXblr.
                        tasssonomiaxblr = tasssonomiaxblr.Replace("itcc-ci_", "");
                        rigoesercizio = ListaTassonomieEsercizi.FirstOrDefault(x => x.Tassonomia == TipoBilancio && x.Anno == Esercizio && x.TassonomiaXblr == tasssonomiaxblr);
                        break;
                      case "weight":
                        // The weight must be integer text such as "1" or "-1". Convert.ToInt32
                        // throws a FormatException on "1.0".
                        pesoarc = Convert.ToInt32(attribute.Value);
                        break;
                    }
                  }
                  // The weight changes only for a matched row with a non-zero weight that differs
                  // from the current one, and a message is shown for each change.
                  if (rigoesercizio != null && pesoarc != 0 && rigoesercizio.Peso != pesoarc)
                  {
                    MessageBox.Show("pre peso " + rigoesercizio.TassonomiaXblr);
                    rigoesercizio.Peso = pesoarc;
                  }
                 
                }
              }
            }
          }
          MessageBox.Show("Numero cal : " + numcal.ToString() + " - presenti : " +
            ListaTassonomieEsercizi.Where(x => x.Tassonomia == TipoBilancio && x.Anno == Esercizio).Count());
          break;

        case "lab":
          int numlab = 0;
          foreach (System.Xml.XmlNode node in xmldoc)
          {
            foreach (System.Xml.XmlNode nodes in node)
              foreach (System.Xml.XmlNode nodess in nodes)
              {
                if (nodess.Name == "label")
                {
                  rigoesercizio = null;
                  string descrizionelable = nodess.InnerText;
                  bool isrole = false;
                  foreach (System.Xml.XmlAttribute attribute in nodess.Attributes)
                  {
                    // isrole is set while scanning attributes, so the lookup below runs only if
                    // xlink:role comes before xlink:label in the element's attribute order.
                    if (attribute.Name == "xlink:role" && attribute.Value == "http://www.xbrl.org/2003/role/label") isrole = true;
                    if (attribute.Name == "xlink:label" && isrole)
                    {
                      // "itcc-ci_Name_lbl" becomes "Name" after both replacements.
                      string tax = attribute.Value.Replace("_lbl", "");
                      tax = tax.Replace("itcc-ci_", "");
                      rigoesercizio = ListaTassonomieEsercizi.FirstOrDefault(x => x.Tassonomia == TipoBilancio && x.Anno == Esercizio && x.TassonomiaXblr == tax);
                    }
                  }
                  if (rigoesercizio != null && !string.IsNullOrEmpty(descrizionelable) && isrole)
                  {
                    numlab++;
                    // The matched year row's IdTassonomia must exist in ListaTassonomia, otherwise
                    // First throws.
                    rigotassonomie = ListaTassonomia.First(x => x.Id == rigoesercizio.IdTassonomia);
                    if (rigotassonomie.Descrizione != descrizionelable)
                    {
                      MessageBox.Show("lab descrizione " + rigotassonomie.Id + " - " + rigotassonomie.Descrizione + "- " + descrizionelable);
                      rigotassonomie.Descrizione = descrizionelable;
                    }
                  }
                }
              }
          }
          MessageBox.Show("Numero lab : " + numlab.ToString() + " - presenti : " +
            ListaTassonomieEsercizi.Where(x => x.Tassonomia == TipoBilancio && x.Anno == Esercizio).Count());
          break;
          case "gen":
          break;
      }
    }

    /// <summary>
    /// Builds the taxonomy folder from the date of the first year row that has DataTassonomia. It
    /// then reads the notes presentation files, the Italian label file and the schema. First throws
    /// when no such row exists.
    /// </summary>
    internal void ImportaTassonomiaNI()
    {
      Tassonomiabilanciesercizi rigotax = ListaTassonomieEsercizi.First(x => x.Tassonomia == TipoBilancio && x.Anno == Esercizio && x.DataTassonomia.HasValue);
      // Month and day are written without leading zeros, so the file patterns below must use the
      // same unpadded form.
      string datatassonomia = rigotax.DataTassonomia.Value.Year.ToString() + "-" + rigotax.DataTassonomia.Value.Month.ToString() + "-" + rigotax.DataTassonomia.Value.Day.ToString();
      string cartelladef = @"\\fileserver.example\esterno\archivio\Bilancio\" + datatassonomia + "\\Tassonomia";
      string nomefile = string.Empty;
      // The locators of the notes' presentation files come first, so that the labels and the
      // period types that follow find every entry; the balance sheet's own presentation files are
      // read by ImportaTassonomia.
      foreach (string file in System.IO.Directory.GetFiles(cartelladef, "itcc-ci-pre-*-" + datatassonomia + ".xml"))
      {
        nomefile = System.IO.Path.GetFileName(file);
        // Files with these prefixes are skipped; every other presentation file for the date is
        // read.
        if (nomefile.StartsWith("itcc-ci-pre-spabb-") || nomefile.StartsWith("itcc-ci-pre-co-") || nomefile.StartsWith("itcc-ci-pre-ceabb-"))
          continue;
        LetturaXmlNI(cartelladef, nomefile, "pre");
      }
      LetturaXmlNI(cartelladef, "itcc-ci-lab-it-" + datatassonomia + ".xml", "lab");
      LetturaXmlNI(cartelladef, "itcc-ci-" + datatassonomia + ".xsd", "per");
      // The closing message reports how many notes year rows exist for Esercizio after the import.
      MessageBox.Show("Import terminato " + ListaTassonomiaNIEsercizio.Where(x => x.Anno == Esercizio).Count().ToString());
    }

    /// <summary>
    /// Applies one notes taxonomy file to ListaTassonomiaNI and its year rows, saving each change
    /// through the provider. "pro" skips loading the file, "cal" returns at once, and "gen" and
    /// "pro" change nothing.
    /// </summary>
    private void LetturaXmlNI(string cartellatassonomia, string nomefile, string tipo)
    {
      string direzione = cartellatassonomia + "\\" + nomefile;


      System.Xml.XmlDataDocument xmldoc = new System.Xml.XmlDataDocument();
      xmldoc.XmlResolver = null;
      if (tipo != "pro")
      {
        System.IO.FileStream fs = new System.IO.FileStream(direzione, System.IO.FileMode.Open, System.IO.FileAccess.Read);
        xmldoc.Load(fs);
      }

      Tassonomiani rigotassonomiani = new Tassonomiani();
      Tassonomianiesercizio rigotassonomianieserczio = new Tassonomianiesercizio();
      int numpre = 0;
      int numlab = 0;
      int c = 0;
      switch (tipo)
      {
        case "pre":
          foreach (System.Xml.XmlNode node in xmldoc)
          {
            foreach (System.Xml.XmlNode nodes in node)
              foreach (System.Xml.XmlNode nodess in nodes)
              {
                switch (nodess.Name)
                {
                  // Each locator creates the note entry and bridator year row when missing, so the
                  // later label and period passes find every concept already present.
                  case "loc":
                    numpre++;
                    foreach (System.Xml.XmlAttribute attribute in nodess.Attributes)
                    {
                      if (attribute.Name == "xlink:label")
                      {
                        string tassonomiaxblr = attribute.Value;
                        tassonomiaxblr = tassonomiaxblr.Replace("itcc-ci_", "");
                        // Names are compared ignoring case, so a locator differing only in case
                        // reuses the existing entry.
                        rigotassonomiani = ListaTassonomiaNI.FirstOrDefault(x => x.TassonomiaXblr.ToUpper() == tassonomiaxblr.ToUpper());
                        if (rigotassonomiani == null)
                        {
                          rigotassonomiani = new Tassonomiani();
                          rigotassonomiani.TassonomiaXblr = tassonomiaxblr;
                          ListaTassonomiaNI.Add(rigotassonomiani);
                          // The new entry is added to the list and saved before its year row is
                          // built from its Id.
                          provider.AggiornaTassonomiaNi(rigotassonomiani);
                        }
                        rigotassonomianieserczio = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdTassonomiaNi == rigotassonomiani.Id && x.Anno == esercizio);
                        if (rigotassonomianieserczio == null)
                        {
                          rigotassonomianieserczio = new Tassonomianiesercizio();
                          rigotassonomianieserczio.IdTassonomiaNi = rigotassonomiani.Id;
                          rigotassonomianieserczio.Anno = Esercizio;
                         // The year row is saved and added to the list, so later locators for the
                         // same concept find it and create no duplicate.
                         provider.AggiornaTassonomiaNiEsercizi(rigotassonomianieserczio);
                          ListaTassonomiaNIEsercizio.Add(rigotassonomianieserczio);
                        }
                      }
                    }
                    break;
                  // Presentation arcs are ignored; only the locators matter for this import.
                  case "presentationArc":
                    break;
                }
              }
          }
          break;
          case "cal":
          return;
        case "lab":
          foreach (System.Xml.XmlNode node in xmldoc)
          {
            foreach (System.Xml.XmlNode nodes in node)
              foreach (System.Xml.XmlNode nodess in nodes)
              {
                if (nodess.Name == "label")
                {
                  // Counts every label element, whatever bridator role, so the total can exceed the
                  // number of descriptions updated.
                  numlab++;
                  rigotassonomiani = null;
                  string descrizionelable = nodess.InnerText;
                  bool isrole = false;
                  foreach (System.Xml.XmlAttribute attribute in nodess.Attributes)
                  {
                    if (attribute.Name == "xlink:role" && attribute.Value == "http://www.xbrl.org/2003/role/label" ) isrole = true;
                    if (attribute.Name == "xlink:label" && isrole)
                    {
                      string tax = attribute.Value.Replace("itcc-ci_", "").Replace("_lbl","");
                      rigotassonomiani = ListaTassonomiaNI.FirstOrDefault(x => x.TassonomiaXblr.ToUpper() == tax.ToUpper());
                    }
                  }
                  if (rigotassonomiani != null && !string.IsNullOrEmpty(descrizionelable) )
                  {
                    // Only a label with the standard label role and a changed text updates the
                    // entry, and each change is saved at once.
                    if (isrole && rigotassonomiani.Descrizione != descrizionelable )
                    {
                      rigotassonomiani.Descrizione = descrizionelable;

                      provider.AggiornaTassonomiaNi(rigotassonomiani);
                    }

                  }

                }
              }
          }
          MessageBox.Show("Numero lab : " + numlab.ToString() + " - presenti : " +
            ListaTassonomiaNIEsercizio.Where(x => x.Anno == Esercizio).Count());
          break;
          case "gen":
          break;
        case "pro":
          break;
        case "per":
          // Schema elements are read one level below the document's children, and each one's id is
          // mapped to a notes entry.
          foreach (System.Xml.XmlNode node in xmldoc)
          {
            foreach (System.Xml.XmlNode nodes in node)
              if (nodes.Name == "element")
              {
                rigotassonomiani = null;
                foreach (System.Xml.XmlAttribute attribute in nodes.Attributes)
                {
                  if (attribute.Name == "id")
                  {
                    string tax = attribute.Value.Replace("itcc-ci_", "").Replace("_lbl", "");
                    rigotassonomiani = ListaTassonomiaNI.FirstOrDefault(x => x.TassonomiaXblr.ToUpper() == tax.ToUpper());
                  }
                  // The period type is applied only if the id attribute came first in attribute
                  // order, since rigotassonomiani is reset per element.
                  if (attribute.Name == "xbrli:periodType")
                  {
                    string pertype = attribute.Value;
                    if (rigotassonomiani != null && !string.IsNullOrEmpty(pertype))
                    {
                      rigotassonomiani.PeriodType = pertype;
                      provider.AggiornaTassonomiaNi(rigotassonomiani); c++;
                    }
                  }
                }
              }
          }
          // c counts the saved period types, shown against the total number of notes entries.
          MessageBox.Show("Numero per : " + c.ToString() + " - presenti : " +
            ListaTassonomiaNI.Count());
          break;
      }




    }

    
    /// <summary>
    /// Disposes the profile commands when they exist and then leaves the page. The check is on
    /// AggiornaCommand alone, and CancellaCommand is disposed with it because VegiPageProfili
    /// creates both together.
    /// </summary>
    public void EsciPage()
    {
      if(AggiornaCommand!=null)
      {
        AggiornaCommand.Dispose();
        CancellaCommand.Dispose();
      }
      Libreria.InfoPage.EsciPage(ListaUC);
    }

    public void VegiPageTassonomia()
    {
      Libreria.InfoPage.VediPage<UCBilancioCEETassomonie>(ListaUC, this);
    }

    public void VegiPageTassonomiaNI()
    {
      Libreria.InfoPage.VediPage<UCBilancioCEETassomonieNI>(ListaUC, this);
    }

    /// <summary>
    /// Reloads the profiles, clears the selection and both flags, and builds the save and delete
    /// commands before showing the profiles page.
    /// </summary>
    public void VegiPageProfili()
    {
      ListaProfiliNi = provider.LeggiProfiliNI();
      ProfiloNi=null;
      swProfilo = false;
      swNote = false;
      AggiornaCommand = new DelegateCommand((object o) => AggiornaProfilo(), (object o) => AbilitaAggiornaProfiloCommand()); ;
      CancellaCommand = new DelegateCommand((object o) => CancellaProfilo(), (object o) => AbilitaCancellaProfiloCommand()); ;
      Libreria.InfoPage.VediPage<UCBilancioCEEProfili>(ListaUC, this);
    }
    /// <summary>
    /// Shows the notes page with the profiles filtered to Esercizio. It preselects the current
    /// balance's profile when one is set, and First throws if that profile is no longer in the
    /// list.
    /// </summary>
    public void VegiPageNotaIntegrativa()
    {
      swNote = false;
      ListaProfiliNi = provider.LeggiProfiliNI();
      ListaProfiliNiEsercizio = new ObservableCollection<Profilini>(ListaProfiliNi.Where(x => x.Esercizio == Esercizio));
      if (!Libreria.FunzioniNumeriche.IsNullOrZero(BilancioCorrente.IdProfiloNi)) ProfiloNi = ListaProfiliNi.First(x => x.Id == BilancioCorrente.IdProfiloNi);

      // Selects the second entry, so ListaTipoQuadri must hold at least two items.
      TipoQuadri = ListaTipoQuadri[1];
      Libreria.InfoPage.VediPage<UCBilancioCEENotaIntegrativa>(ListaUC, this);
    }




  }


}
