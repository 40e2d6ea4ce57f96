/*
 * Fixes the decimal precision and scale of three columns.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tabelleaccise : IEntityTypeConfiguration<Libreria.Model.tabelleaccise>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tabelleaccise> modelBuilder){
			// Precision 4 with scale 2 keeps two decimals, so the largest value is 99.99; Valore's
			// 7,5 allows up to 99.99999.
			modelBuilder.Property(x => x.TagliaDa).HasPrecision(4, 2);
modelBuilder.Property(x => x.TagliaA).HasPrecision(4, 2);
modelBuilder.Property(x => x.Valore).HasPrecision(7, 5);
        }
    }
}
