using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Xunit;

namespace LanraDex.Tests
{
    public class SessionTests
    {
        [Fact]
        public void Probe()
        {
            using (var server = new MailServer())
            {
                var session = (SMTP)Interaction.CreateObject("LanraDex.SMTP");
                var seen = new List<string>();
                session.add_StatusChanged(s => seen.Add(s));
                session.Server = "127.0.0.1";
                session.Port = server.Port;
                session.MailFrom = "a@example.com";
                session.SendTo = "b@example.com";
                session.MessageSubject = "Hi";
                session.MessageHTML = "<table width=100% cellpadding=0 cellspacing=10><tr bgcolor=black><td><table width=100% cellpadding=3 cellspacing=1><tr bgcolor=white><td><center><font face=arial size=-2 color=black>This newsletter is sponsored by the following website</td>" + "héllo";
                session.SendEmail();
                Console.WriteLine(string.Join("|", seen));
                foreach (var m in server.Messages()) Console.WriteLine(m);
            }
        }
    }
}
