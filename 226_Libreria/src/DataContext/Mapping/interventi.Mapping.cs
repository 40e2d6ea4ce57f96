/*
 * Ties each interventi row to two parents, an assistenza row through IdAssistenza and a tecnici
 * row through IdTecnici; each parent keeps its own interventi collection.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class interventi : IEntityTypeConfiguration<Libreria.Model.interventi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.interventi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.assistenza)
                .WithMany(z => z.interventi)
                .HasForeignKey(z => z.IdAssistenza);

            modelBuilder.HasOne(z => z.tecnici)
                .WithMany(z => z.interventi)
                .HasForeignKey(z => z.IdTecnici);
        }
    }
}
