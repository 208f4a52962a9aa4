"#100" = Gwrite;
"#101" = Gread;
"#104" = GfindVB;
"#108" = GetFWVersion;
"#109" = Ginit;
"#113" = Gquery;
"#114" = Gfilesave;
