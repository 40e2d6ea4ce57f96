/*
 * Maps each profiliniprospetti row to its parent profilini through IdProfiloNi, the reverse of the
 * link profilini also declares; both sides must name the same key and navigations.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class profiliniprospetti : IEntityTypeConfiguration<Libreria.Model.profiliniprospetti>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.profiliniprospetti> modelBuilder)
        {

            modelBuilder.HasOne<Libreria.Model.profilini>(z => z.profilini).
            WithMany(z => z.profiliniprospetti).
            HasForeignKey(z => z.IdProfiloNi);


        }
    }

}
