// Recorded test of the project demo: open the customer form
click("customer");
input("name", "Miller");
click("save");
