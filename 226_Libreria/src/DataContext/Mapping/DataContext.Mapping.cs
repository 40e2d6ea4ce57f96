/*
 * Tells Entity Framework Core how the library's model types relate, with one configuration class
 * per entity type, named after the model type it configures. Each Configure method pairs a
 * reference navigation with its inverse collection and names the foreign-key property explicitly.
 * A few Configure methods also fix decimal precision for numeric columns. EF Core calls these
 * while building the model, and each class touches only its own entity. Some relationships are
 * declared from both ends: HasOne in the dependent's class and HasMany in the principal's class.
 * Those two declarations must name the same foreign key.
 */
namespace Libreria.DataContext.Mapping {
	using System.Linq.Expressions;
	using Microsoft.EntityFrameworkCore;


	/// <summary>
	/// Each row points at one articoli row and one annotazioni row. Both sides reach these rows
	/// through a collection named articoliannotazioni.
	/// </summary>
	public class articoliannotazioni : IEntityTypeConfiguration<Model.articoliannotazioni> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.articoliannotazioni> modelBuilder) {
			modelBuilder.HasOne(z => z.articoli).WithMany(z => z.articoliannotazioni).HasForeignKey(z => z.IdArticoli);
			modelBuilder.HasOne(z => z.annotazioni).WithMany(z => z.articoliannotazioni).HasForeignKey(z => z.IdAnnotazioni);
		}
	}


	public class articolibarcode : IEntityTypeConfiguration<Model.articolibarcode> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.articolibarcode> modelBuilder) {
			// Besides the article, a barcode points at a specific articoliunitamisure row. The
			// same relationship is declared again from the other end in articoliunitamisure below,
			// with the same key IdArticoliUnitaMisure.
			modelBuilder.HasOne(z => z.articoli).WithMany(z => z.articolibarcode).HasForeignKey(z => z.IdArticolo);
			modelBuilder.HasOne(z => z.articoliunitamisure).WithMany(z => z.articolibarcode).HasForeignKey(z => z.IdArticoliUnitaMisure);
		}
	}


	public class articoliclifor : IEntityTypeConfiguration<Model.articoliclifor> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.articoliclifor> modelBuilder) {
			modelBuilder.HasOne(z => z.articoli).WithMany(z => z.articoliclifor).HasForeignKey(z => z.IdArticolo);
			// The key property is IdCliente while the navigation is clifor. Naming it here ties
			// the two together instead of leaving EF to infer a key from names.
			modelBuilder.HasOne(z => z.clifor).WithMany(z => z.articoliclifor).HasForeignKey(z => z.IdCliente);
		}
	}


	public class articolideposito : IEntityTypeConfiguration<Model.articolideposito> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.articolideposito> modelBuilder) {
			modelBuilder.HasOne(z => z.articoli).WithMany(z => z.articolideposito).HasForeignKey(z => z.IdArticolo);
			// Taglia, variante and colore all reference tagliecoloritb. Each one is bound to bridator
			// own inverse collection, because conventions cannot pair three links to one type.
			modelBuilder.HasOne(z => z.tagliecoloritb_IdTaglia).WithMany(z => z.articolideposito_IdTaglia).HasForeignKey(z => z.IdTaglia);
			modelBuilder.HasOne(z => z.tagliecoloritb_IdVariante).WithMany(z => z.articolideposito_IdVariante).HasForeignKey(z => z.IdVariante);
			modelBuilder.HasOne(z => z.tagliecoloritb_IdColore).WithMany(z => z.articolideposito_IdColore).HasForeignKey(z => z.IdColore);
			modelBuilder.HasOne(z => z.deposito).WithMany(z => z.articolideposito).HasForeignKey(z => z.IdDeposito);
			// Declared from the principal side. Each giacenze row holds IdArticoloDeposito and
			// navigates back through its articolideposito reference.
			modelBuilder.HasMany(z => z.giacenze).WithOne(z => z.articolideposito).HasForeignKey(z => z.IdArticoloDeposito);
			// Precision 10 with scale 5 leaves five digits before the decimal point, so these
			// three columns hold values up to 99999.99999.
			modelBuilder.Property(x => x.ScortaMinima).HasPrecision(10, 5);
			modelBuilder.Property(x => x.LottoRiordino).HasPrecision(10, 5);
			modelBuilder.Property(x => x.ScortaMassimaOrdini).HasPrecision(10, 5);
		}
	}


	public class articolidistintabase : IEntityTypeConfiguration<Model.articolidistintabase> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.articolidistintabase> modelBuilder) {
			modelBuilder.HasOne(z => z.articoli).WithMany(z => z.articolidistintabase).HasForeignKey(z => z.IdArticolo);
			// A second reference to articoli, through IdArticoloFiglio, with its own inverse
			// collection. This keeps rows found by IdArticolo apart from rows found by
			// IdArticoloFiglio on the same article.
			modelBuilder.HasOne(z => z.articoli_IdArticoloFiglio).WithMany(z => z.articolidistintabase_IdArticoloFiglio).HasForeignKey(z => z.IdArticoloFiglio);
			modelBuilder.HasOne(z => z.unitamisure).WithMany(z => z.articolidistintabase).HasForeignKey(z => z.IdUnitaMisura);
			// Precision 9 with scale 5 leaves four integer digits, so Quantita holds at most
			// 9999.99999.
			modelBuilder.Property(x => x.Quantita).HasPrecision(9, 5);
		}
	}


	public class articolimanutenzioni : IEntityTypeConfiguration<Model.articolimanutenzioni> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.articolimanutenzioni> modelBuilder) {
			modelBuilder.HasOne(z => z.articoli).WithMany(z => z.articolimanutenzioni).HasForeignKey(z => z.IdArticolo);
			// IdTipoIntervento points at tabellaparametri and IdTecnicoFirma at tecnici. Neither
			// key name matches its navigation, so both are bound explicitly.
			modelBuilder.HasOne(z => z.tabellaparametri).WithMany(z => z.articolimanutenzioni).HasForeignKey(z => z.IdTipoIntervento);
			modelBuilder.HasOne(z => z.clifor).WithMany(z => z.articolimanutenzioni).HasForeignKey(z => z.IdClifor);
			modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.articolimanutenzioni).HasForeignKey(z => z.IdTecnicoFirma);
			// Same relationship as the HasOne to articolimanutenzioni in articoliscadenze, and
			// both use IdManutenzione. Changing the key in only one place would give the pair two
			// conflicting definitions.
			modelBuilder.HasMany(z => z.articoliscadenze).WithOne(z => z.articolimanutenzioni).HasForeignKey(z => z.IdManutenzione);
		}
	}


	public class articoliricambiconsumabili : IEntityTypeConfiguration<Model.articoliricambiconsumabili> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.articoliricambiconsumabili> modelBuilder) {
			modelBuilder.HasOne(z => z.articoli).WithMany(z => z.articoliricambiconsumabili).HasForeignKey(z => z.IdArticolo);
			// Together with IdArticolo, this gives three references to articoli. Each is paired
			// with a differently named collection on articoli so EF can tell the three
			// relationships apart.
			modelBuilder.HasOne(z => z.articoli_IdArticoloVendibile).WithMany(z => z.articoliricambiconsumabili_IdArticoloVendibile).HasForeignKey(z => z.IdArticoloVendibile);
			modelBuilder.HasOne(z => z.articoli_IdArticoloNonVendibile).WithMany(z => z.articoliricambiconsumabili_IdArticoloNonVendibile).HasForeignKey(z => z.IdArticoloNonVendibile);
		}
	}


	public class articoliscadenze : IEntityTypeConfiguration<Model.articoliscadenze> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.articoliscadenze> modelBuilder) {
			modelBuilder.HasOne(z => z.articoli).WithMany(z => z.articoliscadenze).HasForeignKey(z => z.IdArticolo);
			// Uses the same IdTipoIntervento key name and the same tabellaparametri target as
			// articolimanutenzioni.
			modelBuilder.HasOne(z => z.tabellaparametri).WithMany(z => z.articoliscadenze).HasForeignKey(z => z.IdTipoIntervento);
			modelBuilder.HasOne(z => z.articolimanutenzioni).WithMany(z => z.articoliscadenze).HasForeignKey(z => z.IdManutenzione);
		}
	}


	public class articolisostitutivi : IEntityTypeConfiguration<Model.articolisostitutivi> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.articolisostitutivi> modelBuilder) {
			modelBuilder.HasOne(z => z.articoli).WithMany(z => z.articolisostitutivi).HasForeignKey(z => z.IdArticolo);
			// The substitute is a second reference to articoli. It is kept on bridator own collection,
			// separate from the owning article.
			modelBuilder.HasOne(z => z.articoli_IdSostitutivo).WithMany(z => z.articolisostitutivi_IdSostitutivo).HasForeignKey(z => z.IdSostitutivo);
		}
	}


	public class articolitaglie : IEntityTypeConfiguration<Model.articolitaglie> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.articolitaglie> modelBuilder) {
			modelBuilder.HasOne(z => z.articoli).WithMany(z => z.articolitaglie).HasForeignKey(z => z.IdArticolo);
			// The group is read from tagliecoloritb through IdRaggruppamentoTaglie.
			// articolideposito uses the same table for IdTaglia, IdVariante and IdColore.
			modelBuilder.HasOne(z => z.tagliecoloritb).WithMany(z => z.articolitaglie).HasForeignKey(z => z.IdRaggruppamentoTaglie);
		}
	}


	public class articoliunitamisure : IEntityTypeConfiguration<Model.articoliunitamisure> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.articoliunitamisure> modelBuilder) {
			modelBuilder.HasOne(z => z.articoli).WithMany(z => z.articoliunitamisure).HasForeignKey(z => z.IdArticolo);
			modelBuilder.HasOne(z => z.unitamisure).WithMany(z => z.articoliunitamisure).HasForeignKey(z => z.IdUnitaMisure);
			// Mirrors the HasOne to articoliunitamisure in articolibarcode. Both must keep
			// IdArticoliUnitaMisure as the key.
			modelBuilder.HasMany(z => z.articolibarcode).WithOne(z => z.articoliunitamisure).HasForeignKey(z => z.IdArticoliUnitaMisure);
			// Precision 9 with scale 4 leaves five integer digits, so both coefficients hold
			// values up to 99999.9999.
			modelBuilder.Property(x => x.CoefficienteCarico).HasPrecision(9, 4);
			modelBuilder.Property(x => x.CoefficienteScarico).HasPrecision(9, 4);
		}
	}


	public class assegnazioni : IEntityTypeConfiguration<Model.assegnazioni> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.assegnazioni> modelBuilder) {
			modelBuilder.HasOne(z => z.commesse).WithMany(z => z.assegnazioni).HasForeignKey(z => z.IdCommesse);
			modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.assegnazioni).HasForeignKey(z => z.IdTecnico);
			// Each assegnazioni row links one commesse row and one tecnici row. Its lavorazione
			// rows carry IdAssegnazione to point back at it.
			modelBuilder.HasMany(z => z.lavorazione).WithOne(z => z.assegnazioni).HasForeignKey(z => z.IdAssegnazione);
		}
	}


	public class assistenza : IEntityTypeConfiguration<Model.assistenza> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.assistenza> modelBuilder) {
			modelBuilder.HasOne(z => z.clientiinterno).WithMany(z => z.assistenza).HasForeignKey(z => z.IdClientiInterno);
			modelBuilder.HasOne(z => z.prodottiinterno).WithMany(z => z.assistenza).HasForeignKey(z => z.IdProdottiInterno);
			// The tecnici reference uses IdTecniciLavorazione, a key not named after the
			// navigation, so it is bound here.
			modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.assistenza).HasForeignKey(z => z.IdTecniciLavorazione);
			// interventi rows point back through IdAssistenza, so one assistenza row can own many
			// interventi.
			modelBuilder.HasMany(z => z.interventi).WithOne(z => z.assistenza).HasForeignKey(z => z.IdAssistenza);
		}
	}


	/// <summary>
	/// Adds nothing, so atecofin is mapped only by EF Core conventions and whatever the model type
	/// itself declares.
	/// </summary>
	public class atecofin : IEntityTypeConfiguration<Model.atecofin> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.atecofin> modelBuilder) {
		}
	}


	public class attivazioni : IEntityTypeConfiguration<Model.attivazioni> {
		public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.attivazioni> modelBuilder) {
			// Each attivazioni row belongs to one clientiseriali row, found through
			// IdClientiSeriali. The inverse collection on clientiseriali is named attivazioni.
			modelBuilder.HasOne(z => z.clientiseriali).WithMany(z => z.attivazioni).HasForeignKey(z => z.IdClientiSeriali);
		}
	}
}
