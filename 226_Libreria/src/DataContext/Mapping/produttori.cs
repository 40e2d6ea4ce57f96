/*
 * Configures, for Entity Framework Core, how a produttori row relates to other entities: one link
 * up to clifor and three one-to-many links down to articoli, agentiprovvigioni and
 * scontimagazzino, each child pointing back through its IdProduttore column. Configure runs while
 * the model is built, when a context applies this configuration.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a produttori row to bridator usual supplier in clifor and to the articoli, commissions and
    /// warehouse discounts that reference it.
    /// </summary>
    public class produttori : IEntityTypeConfiguration<Libreria.Model.produttori>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.produttori> modelBuilder)
        {

            // FornitoreAbituale does not follow the Id naming of the other keys, so it is named
            // here as the foreign key to clifor.
            modelBuilder.HasOne<Libreria.Model.clifor>(z => z.clifor).
            WithMany(z => z.produttori).
            HasForeignKey(z => z.FornitoreAbituale);

            modelBuilder.HasMany<Libreria.Model.articoli>(z => z.articoli).
            WithOne(z => z.produttori).
            HasForeignKey(z => z.IdProduttore);

            modelBuilder.HasMany<Libreria.Model.agentiprovvigioni>(z => z.agentiprovvigioni).
            WithOne(z => z.produttori).
            HasForeignKey(z => z.IdProduttore);

            modelBuilder.HasMany<Libreria.Model.scontimagazzino>(z => z.scontimagazzino).
            WithOne(z => z.produttori).
            HasForeignKey(z => z.IdProduttore);


        }
    }

}
