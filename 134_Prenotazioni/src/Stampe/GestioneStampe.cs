/*
 * Renders an XML print sheet into a MigraDoc document. ParseXml loads the sheet, adds a single
 * section and walks the root's child elements in document order, handling each by its local name.
 * Paragraph texts get their {Campo} fields filled through Reflection.Sostituisci. Table rows come
 * from Reflection.Elenco and their cells from Reflection.Testo. Element names that match no case
 * are skipped.
 */
using MigraDoc.DocumentObjectModel;
using MigraDoc.DocumentObjectModel.Tables;
using PdfSharp.Fonts;
using System;
using System.IO;
using System.Net;
using System.Text.RegularExpressions;
using System.Xml;
using System.Xml.Linq;

namespace Prenotazioni.Stampe
{
    /// <summary>
    /// Builds a document from a print sheet (XML) and its data. The sheet's root holds, in order:
    /// Paragrafo (a text with {Campo} fields; Dimensione in points, Grassetto="S", Allineamento
    /// S/C/D), Tabella (Elenco names the data's list; each Colonna has Titolo, Campo, Formato and
    /// Larghezza in cm), Html (Campo names an HTML text, printed as plain paragraphs), Immagine
    /// (File in the given folder, Larghezza in cm; left out when missing) and SaltoPagina.
    /// </summary>
    public class GestioneStampe
    {
        public void ParseXml(XmlReader reader, Document documento, object dati, Reflection reflection, string percorso)
        {
            // The fonts of the system serve the rendering on Windows.
            if (OperatingSystem.IsWindows() && !GlobalFontSettings.UseWindowsFontsUnderWindows)
                GlobalFontSettings.UseWindowsFontsUnderWindows = true;
            var foglio = XDocument.Load(reader).Root;
            var sezione = documento.AddSection();
            // Every element goes into the one section, so SaltoPagina splits pages inside it
            // rather than starting a new section.
            foreach (var elemento in foglio.Elements())
            {
                switch (elemento.Name.LocalName)
                {
                    case "Paragrafo":
                        Paragrafo(sezione, elemento, reflection.Sostituisci(dati, elemento.Value));
                        break;
                    case "Tabella":
                        Tabella(sezione, elemento, dati, reflection);
                        break;
                    case "Html":
                        var html = reflection.Testo(dati, (string)elemento.Attribute("Campo"), null);
                        // Closing and line-break tags become newlines before every other tag is
                        // stripped. For example "<p>A</p><p>B</p>" becomes "A\nB\n" and prints as
                        // two paragraphs, with the empty tail skipped.
                        html = Regex.Replace(html, @"<\s*(br|/p|/div|/tr|/li)[^>]*>", "\n", RegexOptions.IgnoreCase);
                        // Entities are decoded only after stripping, so a decoded "&lt;" is not
                        // taken for a tag.
                        html = WebUtility.HtmlDecode(Regex.Replace(html, "<[^>]*>", string.Empty));
                        foreach (var riga in html.Split('\n'))
                            if (riga.Trim().Length != 0) Paragrafo(sezione, elemento, riga.Trim());
                        break;
                    case "Immagine":
                        // With no folder the file name is resolved against the working directory.
                        // With no File attribute the path is the folder itself, which File.Exists
                        // rejects.
                        var file = Path.Combine(percorso ?? string.Empty, (string)elemento.Attribute("File") ?? string.Empty);
                        if (File.Exists(file))
                        {
                            var immagine = sezione.AddImage(file);
                            // The attribute cast parses with XML number rules, so "2.5" reads the
                            // same in any culture.
                            if (elemento.Attribute("Larghezza") != null) immagine.Width = Unit.FromCentimeter((double)elemento.Attribute("Larghezza"));
                        }
                        break;
                    case "SaltoPagina":
                        sezione.AddPageBreak();
                        break;
                }
            }
        }

        private static void Paragrafo(Section sezione, XElement elemento, string testo)
        {
            var paragrafo = sezione.AddParagraph(testo);
            if (elemento.Attribute("Dimensione") != null) paragrafo.Format.Font.Size = Unit.FromPoint((double)elemento.Attribute("Dimensione"));
            if ((string)elemento.Attribute("Grassetto") == "S") paragrafo.Format.Font.Bold = true;
            // Any other value, including a missing one, keeps the style's default alignment.
            switch ((string)elemento.Attribute("Allineamento"))
            {
                case "C": paragrafo.Format.Alignment = ParagraphAlignment.Center; break;
                case "D": paragrafo.Format.Alignment = ParagraphAlignment.Right; break;
            }
            paragrafo.Format.SpaceAfter = Unit.FromPoint(4);
        }

        private static void Tabella(Section sezione, XElement elemento, object dati, Reflection reflection)
        {
            // The columns are enumerated once for widths, once for titles and once per row. The
            // same order keeps cell i under column i.
            var colonne = elemento.Elements("Colonna");
            var tabella = sezione.AddTable();
            tabella.Borders.Width = 0.5;
            foreach (var colonna in colonne)
                tabella.AddColumn(Unit.FromCentimeter((double?)colonna.Attribute("Larghezza") ?? 3));
            var intestazione = tabella.AddRow();
            // As a heading row it repeats at the top of each page the table spans.
            intestazione.HeadingFormat = true;
            intestazione.Format.Font.Bold = true;
            int i = 0;
            foreach (var colonna in colonne)
                intestazione.Cells[i++].AddParagraph((string)colonna.Attribute("Titolo") ?? string.Empty);
            // A missing or non-list Elenco gives an empty sequence, so only the header row is
            // printed.
            foreach (var voce in reflection.Elenco(dati, (string)elemento.Attribute("Elenco")))
            {
                var riga = tabella.AddRow();
                i = 0;
                foreach (var colonna in colonne)
                    riga.Cells[i++].AddParagraph(reflection.Testo(voce, (string)colonna.Attribute("Campo"), (string)colonna.Attribute("Formato")));
            }
            // The empty paragraph adds 6 pt of space between the table and the next element.
            sezione.AddParagraph().Format.SpaceAfter = Unit.FromPoint(6);
        }
    }
}
