Tattoo Studio Beispiel
Musterstraße 1
12345
Musterstadt
0123 456789
0123 456780
www.tattoo-beispiel.example
info@tattoo-beispiel.example
Anna Nadel
Ben Farbe
Carla Linie
David Schatten
Eva Punkt
anna@tattoo-beispiel.example
ben@tattoo-beispiel.example
carla@tattoo-beispiel.example
david@tattoo-beispiel.example
eva@tattoo-beispiel.example
Haben Sie in den vergangen 2 Tagen Antibiotika genommen?
Haben Sie in den vergangen 2 Tagen  Alkohol zu sich genommen?
Haben Sie in den vergangen 2 Tagen Drogen zu sich genommen?
Haben Sie in den vergangen 2 Tagen Medikamente genommen?
Leiden Sie unter Diabetes?
Leiden Sie unter Epilepsie?
Leiden Sie unter HIV?
Leiden Sie unter Hepatitis?
Leiden Sie unter akuten Krankheiten?
Leiden Sie unter Wundheilungsstörungen?
Leiden Sie unter Blutgerinnungsstörungen?
Leiden Sie unter Asthma?
Sind Sie schwanger?
localhost
25
studio@tattoo-beispiel.example
geheim
