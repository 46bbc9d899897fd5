// Stand-in for the VBA library's Collection, which SMTP___v0's Attachments and CustomHeaders
// carry. Nothing in the program calls a member of it, so it holds none.
namespace VBA
{
    public class Collection
    {
    }
}
