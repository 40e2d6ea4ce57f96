/*
 * Maps lot rows for Entity Framework Core: each belongs to one movimentiapparticoli row via
 * IdMovimentiappArticolo.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class movimentiapplotti : IEntityTypeConfiguration<Libreria.Model.movimentiapplotti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.movimentiapplotti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.movimentiapparticoli).WithMany(z => z.movimentiapplotti).HasForeignKey(z => new { z.IdMovimentiappArticolo});
	
			// Precision 12 and scale 5 allow seven integer digits, e.g. 1234567.12345.
			modelBuilder.Property(x => x.Quantita).HasPrecision(12, 5);
        }
    }
}
