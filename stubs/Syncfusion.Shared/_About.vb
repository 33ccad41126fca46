' Stand-in for Syncfusion.Shared (not served here): see the README.
