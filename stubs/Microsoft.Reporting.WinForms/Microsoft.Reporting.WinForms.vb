' Stand-in for Microsoft.Reporting.WinForms (work in progress).
