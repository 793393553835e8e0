' Stand-in for LicenseChecker (work in progress).
