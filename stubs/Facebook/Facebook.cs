// Stand-in for the Facebook SDK: the program's files name the namespace in a using directive
// and use none of its types, so the namespace alone is declared here.
namespace Facebook
{
}
