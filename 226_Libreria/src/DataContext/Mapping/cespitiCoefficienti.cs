/*
 * Tells EF Core how cespiticoefficienti maps to the database. It links each row to a cespitivoci
 * row through IdVoce and fixes the precision of Aliquota.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class cespiticoefficienti : IEntityTypeConfiguration<Libreria.Model.cespiticoefficienti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.cespiticoefficienti> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.cespitivoci)
                .WithMany(z => z.cespiticoefficienti)
                .HasForeignKey(z => z.IdVoce);

			// (5, 2) allows three integer digits, so Aliquota can be at most 999.99.
			modelBuilder
				.Property(x => x.Aliquota)
				.HasPrecision(5, 2);
		}
    }
}
