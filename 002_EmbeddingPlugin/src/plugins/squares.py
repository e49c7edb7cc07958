from Plugins import Plugin

class Squares(Plugin):
    @property
    def Name(self):
        return "Squares"

    def Execute(self):
        print("Squares:", *[n * n for n in range(1, 6)])
