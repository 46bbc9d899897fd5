// LanraDex's example: a session made by its ProgId sends one message to the SMTP server named on
// the command line (Example.exe SERVER PORT) and saves the same message as message.eml.
using System;
using LanraDex;
using Microsoft.VisualBasic;

internal static class Program
{
    private static void Main(string[] args)
    {
        var session = (SMTP)Interaction.CreateObject("LanraDex.SMTP");
        session.add_StatusChanged(status => Console.WriteLine(status));
        session.Server = args[0];
        session.Port = int.Parse(args[1]);
        session.MailFrom = "sender@example.com";
        session.SendTo = "reader@example.com";
        session.MessageSubject = "Hello from LanraDex";
        session.MessageText = "One message, sent and saved.";
        session.SendEmail();
        session.SaveToEML("message.eml");
        Console.WriteLine("Saved message.eml");
    }
}
