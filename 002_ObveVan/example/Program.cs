// Example for the ObveVan library: lists the authors with their titles, after adding the author given on the
// command line (au_id last-name first-name phone), in the database that App.config names.
using System;
using System.Linq;
using ObveVan;

static class Program
{
    static int Main(string[] args)
    {
        if (args.Length != 0 && args.Length != 4)
        {
            Console.Error.WriteLine("usage: PubsExample [au_id au_lname au_fname phone]");
            return 2;
        }
        using (var db = new PubsEntities())
        {
            if (args.Length == 4)
            {
                db.AddToauthors(authors.Createauthors(args[2], args[0], args[1], false, args[3]));
                db.SaveChanges();
            }
            foreach (var author in db.authors.Include("titleauthor.titles").OrderBy(a => a.au_lname))
            {
                Console.WriteLine("{0}  {1} {2}", author.au_id, author.au_fname, author.au_lname);
                foreach (var written in author.titleauthor)
                    Console.WriteLine("    {0}  {1}", written.titles.title_id, written.titles.title);
            }
        }
        return 0;
    }
}
