' Stand-in for Syncfusion.Grid (not served here): see the README.
