/*
 * Configures the vocipaga entity for Entity Framework Core with five parent links, four
 * collections of child rows and the precision of five decimal columns. Several foreign keys use
 * Collegamento names or VoceCedolino rather than an Id-style name, so each link states its key
 * property explicitly.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class vocipaga: IEntityTypeConfiguration<Libreria.Model.vocipaga>
	{
	    public void Configure(EntityTypeBuilder<Libreria.Model.vocipaga> modelBuilder)
	    {
		    modelBuilder.HasOne(z => z.contratti)
		        .WithMany(z => z.vocipaga)
		        .HasForeignKey(z => z.IdContratto);
		    // CollegamentoPresenze does not follow the navigation-plus-Id naming pattern, so EF
		    // convention would not find it without HasForeignKey.
		    modelBuilder.HasOne(z => z.presenzecodici)
		        .WithMany(z => z.vocipaga)
		        .HasForeignKey(z => z.CollegamentoPresenze);
		    modelBuilder.HasOne(z => z.elementiretributivi)
		        .WithMany(z => z.vocipaga)
		        .HasForeignKey(z => z.CollegamentoElemento);
		    modelBuilder.HasOne(z => z.tipimaggiorazione)
		        .WithMany(z => z.vocipaga)
		        .HasForeignKey(z => z.CollegamentoMaggiorazione);
		    modelBuilder.HasOne(z => z.bancaore)
		        .WithMany(z => z.vocipaga)
		        .HasForeignKey(z => z.IdBancaOre);
		    modelBuilder.HasMany(z => z.vocipagacalcoli)
		        .WithOne(z => z.vocipaga)
		        .HasForeignKey(z => z.IdVoce);
		    modelBuilder.HasMany(z => z.vocipagaselezionivoci)
		        .WithOne(z => z.vocipaga)
		        .HasForeignKey(z => z.IdVoce);
		    // Unlike the other children, which use IdVoce, rapportilavororatei refers back through
		    // VoceCedolino.
		    modelBuilder.HasMany(z => z.rapportilavororatei)
		        .WithOne(z => z.vocipaga)
		        .HasForeignKey(z => z.VoceCedolino);
		    modelBuilder.HasMany(z => z.cedolinicorpo)
		        .WithOne(z => z.vocipaga)
		        .HasForeignKey(z => z.IdVoce);
			// Scale is 2 throughout. Precision 4 caps LimiteDiaria, EsenzioneGiornaliera and
			// CollegamentoOreGiornaliere at 99.99, and precision 5 caps both percentages at
			// 999.99.
			modelBuilder.Property(x => x.LimiteDiaria).HasPrecision(4,2);
        	modelBuilder.Property(x => x.EsenzioneGiornaliera).HasPrecision(4,2);
        	modelBuilder.Property(x => x.PercentualeRetribuzione).HasPrecision(5,2);
        	modelBuilder.Property(x => x.PercentualeAccantonamento).HasPrecision(5,2);
        	modelBuilder.Property(x => x.CollegamentoOreGiornaliere).HasPrecision(4,2);
		}
	}
}
